' Confirmation step of the adjustment wizard for credit card payments. No asks the user to
' confirm, runs the view model's finish, shows any completion message and closes the tab. Yes
' opens the credit card payments screen in a new workspace tab.
Imports System.Windows
Imports System.Windows.Controls
Imports Belbenix
Imports ElsaRo
Imports BeltaNo

Public Class ucAdjustmentWizardCreditCardConfirmation
    Inherits WC_UserControl

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub cmdNo_Click(sender As Object, e As RoutedEventArgs) Handles cmdNo.Click
        Dim viewModel As WC_AdjustmentWizardViewModel = CType(Me.DataContext, WC_AdjustmentWizardViewModel)

        ' If the user declines, finish is not run and the tab stays open.
        If WC_WPFDisplayMessage.DisplayYesNoConfirmation(viewModel.FinishCommandPreExecutionConfirmationMessage, Nothing) = MessageBoxResult.Yes Then
            viewModel.FinishCommand()

            ' Because of Trim, a message of only spaces counts as no message and is not shown.
            If viewModel.FinishCommandExecutedConfirmationMessage.Trim <> "" Then
                WC_WPFDisplayMessage.DisplayInformationMessage(viewModel.FinishCommandExecutedConfirmationMessage, Nothing)
            End If

            WC_WPFApplicationHelper.RemoveWorkSpaceTab()
        End If
    End Sub

    Private Sub cmdYes_Click(sender As Object, e As RoutedEventArgs) Handles cmdYes.Click

        ' The current tab is left open when the payments screen is added.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCreditCardPayments, False, "", "")

    End Sub


End Class
