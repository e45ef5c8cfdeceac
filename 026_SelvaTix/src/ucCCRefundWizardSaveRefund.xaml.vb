' Code-behind for a wizard page that checks its DataContext on load and passes selection changes
' from two grids to the adjustment view model. One grid feeds the credit card transactions to be
' refunded, and the other feeds the non-refundable transactions to be adjusted.
Imports System.Windows.Controls
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

Public Class ucCCRefundWizardSaveRefund
    Inherits WC_WizardPage

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Me_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded
        ' Failing fast on load stops the selection handlers from running against a missing or
        ' wrong view model.
        If Me.DataContext Is Nothing Then
            Throw New Exception("The Wizard data context must be set to a class inheriting from WC_WizardViewModelBase")
        End If
        If Not TypeOf Me.DataContext Is WC_AdjustmentWizardViewModel Then
            Throw New Exception("The Wizard page expects a datacontext of type WC_AdjustmentWizardViewModel")
        End If

    End Sub

    Private Sub dgTransactions_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        ' DirectCast returns Nothing when DataContext is Nothing, so the check below skips the
        ' updates.
        Dim viewModel As WC_AdjustmentWizardViewModel = DirectCast(Me.DataContext, WC_AdjustmentWizardViewModel)
        If viewModel IsNot Nothing Then

            For Each removedItem As WC_CreditCardTransaction In e.RemovedItems
                viewModel.RemoveCCTransactionToBeRefunded(removedItem)
            Next

            ' Every currently selected row is added again, not only the newly added ones.
            For Each addedItem As WC_CreditCardTransaction In dgTransactions.SelectedItems
                viewModel.AddCCTransactionToBeRefunded(addedItem)
            Next
        End If

    End Sub

    Private Sub dgNonRefundableCC_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Dim viewModel As WC_AdjustmentWizardViewModel = DirectCast(Me.DataContext, WC_AdjustmentWizardViewModel)
        If viewModel IsNot Nothing Then

            For Each removedItem As WC_AdjustmentSourceTransaction In e.RemovedItems
                viewModel.RemoveNonRefundableToBeAdjusted(removedItem)
            Next

            ' Unlike the transactions grid, only the newly added rows are forwarded here.
            For Each addedItem As WC_AdjustmentSourceTransaction In e.AddedItems
                viewModel.AddNonRefundableToBeAdjusted(addedItem)
            Next
        End If
    End Sub
End Class
