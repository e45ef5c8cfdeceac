' Code-behind for a user control that lists credit card gateways and lets the user add, save and
' delete them. The button handlers check conditions and ask for confirmation before calling the
' matching view-model command. Each handler casts DataContext to WC_CCGatewaysViewModel, so that
' view model must be set before any click.
Imports System.Windows
Imports System.Windows.Input
Imports BelreNo
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

''' <summary>
''' Interaction logic for ucCreditCardGateways.xaml
''' </summary>
Public Class ucCreditCardGateways
    Inherits WC_UserControl

    Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click
        Dim vm = DirectCast(DataContext, WC_CCGatewaysViewModel)

        ' The limit and Card on File checks only run when at least one gateway already exists.
        ' With none, a new gateway is added directly.
        If vm.CCGatewaysCollectionView.Count >= 1 Then
            Dim NumberOfGatewaysAllowed As Integer = WC_WPFCommonDataManager.ProductLicenseManager.GetNumberOfAccountingPackagesAllowed()

            ' With an allowance of 2, a count of 2 shows the warning and stops, while a count of 1
            ' goes on to the Card on File check.
            If vm.CCGatewaysCollectionView.Count >= NumberOfGatewaysAllowed Then
                WC_WPFDisplayMessage.DisplayWarningMessage($"You may only create {NumberOfGatewaysAllowed} credit card gateway(s).  Please contact your relationship manager if you require more.")
                Exit Sub
            Else
                Dim SystemSettings As WC_SystemSettings = New WC_SystemSettingsManager().GetSettingsList.FirstOrDefault
                Dim vManager As New WC_CCGatewaysManager
                ' AndAlso short-circuits, so the question only appears when Card on File is
                ' enabled and the manager reports at least one gateway. Only a No answer cancels.
                If SystemSettings.CardOnFileEnabled = True AndAlso
                    vManager.GetCCGatewaysCount(False) >= 1 AndAlso WC_WPFDisplayMessage.DisplayYesNoQuestion("Multiple gateways will prevent the Card on File feature from working correctly. If you continue, this feature will be disabled." & vbCrLf & vbCrLf & "Do you wish to continue?") = MessageBoxResult.No Then
                    Exit Sub
                End If
            End If

        End If

        vm.NewCommandMethod()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
        Dim vm = DirectCast(DataContext, WC_CCGatewaysViewModel)
        ' The mixing rule is skipped while a debugger is attached. Because this is And, not
        ' AndAlso, both sides are always evaluated.
        If vm.IsMixedCardConnect() And Not Debugger.IsAttached Then
            MessageBox.Show("You cannot combine a Card Connect Gateway with another type of gateway. Please set all existing gateways to ""None (Manual Processing)"" or Card Connect.")
            Return
        End If
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to save your changes?") = MessageBoxResult.Yes Then
            vm.SaveCommandMethod()
        End If
    End Sub

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(Me.DataContext, WC_CCGatewaysViewModel).KBURL)
    End Sub

    ''' <summary>
    ''' Makes the row holding the clicked checkbox the grid's selected item.
    ''' </summary>
    Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)
        Dim oRow = DirectCast(sender, WC_CheckBox).DataContext
        dgData.SelectedItem = oRow
    End Sub

    Private Sub btnClose_Click(sender As Object, e As RoutedEventArgs) Handles btnClose.Click

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click
        ' Nothing is deleted unless the user answers Yes.
        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this gateway?") = MessageBoxResult.Yes Then
            CType(Me.DataContext, WC_CCGatewaysViewModel).DeleteCommandMethod()
        End If
    End Sub

End Class
