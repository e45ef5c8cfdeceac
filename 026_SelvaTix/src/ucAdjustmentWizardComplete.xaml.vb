' Finishes the adjustment wizard. When the page loads, it checks that its data context is the
' adjustment wizard view model. On finish, it reads which follow-up action the view model recorded
' and carries it out. Every follow-up removes the current workspace tab. All of them except plain
' close then call DoEvents and open the next screen: a new adjustment wizard, an invoice report,
' the profile's transactions, or a wizard for the opposite adjustment. A status progress bar runs
' around the whole sequence.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports Belbenix.ServiceRequests.WorkOrderEdit
Imports ElsaRo
Imports SyvaLio
Imports BeltaNo

Public Class ucAdjustmentWizardComplete
    Inherits WC_WizardPage

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Me_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded


        ' The null check comes first, so a missing context gives a different error from the type
        ' mismatch checked next.
        If Me.DataContext Is Nothing Then
            Throw New Exception("The Wizard data context must be set to a class inheriting from WC_WizardViewModelBase")
        End If

        If Not TypeOf (Me.DataContext) Is WC_AdjustmentWizardViewModel Then
            Throw New Exception("The Wizard page expects a datacontext of type WC_AdjustmentWizardViewModel")
        End If

        Dim viewModel As WC_AdjustmentWizardViewModel = DirectCast(Me.DataContext, WC_AdjustmentWizardViewModel)

        Me.DataContext = viewModel

    End Sub

    Public Overrides Sub SummaryFinishCommand()
        Dim viewModel As WC_AdjustmentWizardViewModel = DirectCast(Me.DataContext, WC_AdjustmentWizardViewModel)

        ' Nothing happens unless SummaryCanFinish is true, and in that case the progress bar is
        ' never started.
        If viewModel.SummaryCanFinish = True Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            ' The flags are tested in this order, so only the first true one acts. If none is
            ' true, the progress bar just starts and stops.
            If viewModel.LastActionCloseWizard = True Then
                WC_WPFApplicationHelper.RemoveWorkSpaceTab()

            ElseIf viewModel.LastActionMakeNewAdjustment = True Then
                WC_WPFApplicationHelper.RemoveWorkSpaceTab()
                WC_WPFApplicationHelper.DoEvents()
                Adjustments_AdjustmentWizard()

            ElseIf viewModel.LastActionOpenInvoice = True Then
                WC_WPFApplicationHelper.RemoveWorkSpaceTab()
                WC_WPFApplicationHelper.DoEvents()
                Invoice_ViewInvoiceReport(viewModel.SelectedInvoiceNum)

            ElseIf viewModel.LastActionViewTransactions = True Then
                WC_WPFApplicationHelper.RemoveWorkSpaceTab()
                WC_WPFApplicationHelper.DoEvents()
                Profile_ViewProfileTransactions(viewModel.SelectedProfileID)

            ElseIf viewModel.LastActionOppositeAdjustment = True Then
                WC_WPFApplicationHelper.RemoveWorkSpaceTab()
                WC_WPFApplicationHelper.DoEvents()
                ' Reuses the same invoice and inverts each adjustment-kind flag. For example, an
                ' invoice adjustment (IsInvoiceAdjustment True) passes False here, and the
                ' remaining arguments are fixed at False, 0, 0 and 0D.
                Adjustments_AdjustmentWizard(viewModel.SelectedInvoiceNum, Not(viewModel.IsInvoiceAdjustment), Not(viewModel.IsPaymentAdjustment), Not(viewModel.IsUnappliedPaymentAdjustment), False, 0, 0, 0D)

            End If
            WC_WPFApplicationHelper.StopStatusProgressBar()
        End If
    End Sub
End Class
