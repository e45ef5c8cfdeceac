' Code-behind for a WPF control that edits events through a WC_EventViewModel held in its
' DataContext, so each cast here fails if another type is bound. Its handlers pass user actions to
' that view model: save after confirmation, open its KBURL, set a profile on the current event,
' and add a price item built in a dialog.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports BeltaNo
Imports ElsaRo
Imports SyvaLio
Imports WelviNo

Public Class ucEventsNew
    Inherits WC_UserControl


    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
        ' Saving runs only on a Yes answer.
        If DisplayYesNoQuestion("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then
            CType(Me.DataContext, WC_EventViewModel).SaveCommandMethod()
        End If
    End Sub

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        Dim viewModel As WC_EventViewModel = CType(Me.DataContext, WC_EventViewModel)
        WebBrowsing_ViewWebPageInDefaultBrowser(viewModel.KBURL)
    End Sub

    Private Sub RemoveEventPrice(sender As Object, e As RoutedEventArgs)
    End Sub

    Private Sub ddProfileAction_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ddProfileAction.SelectionChanged
        Select Case ddProfileAction.SelectedIndex
            Case 1 'lookup a profile
                Dim selectedRecord As WC_Event = CType(CType(Me.DataContext, WC_EventViewModel).EventCollectionView.CurrentItem, WC_Event)
                Dim profileID As Integer = 0
                profileID = Profile_LookUpProfileID()
                ' A lookup result of zero or less leaves the ProfileID unchanged.
                If profileID > 0 Then
                    selectedRecord.ProfileID = profileID

                End If
        End Select
        ' Resetting re-raises SelectionChanged once, and index 0 matches no case, so the dropdown
        ' acts as a repeatable action menu.
        ddProfileAction.SelectedIndex = 0
    End Sub

    Private Sub lnkAddEventItem_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddEventItem.Click
        Dim up As New ucEventItemNew
        Dim vmItem As New WC_EventPriceNewViewModel(0)
        up.DataContext = vmItem
        ShowDialog(up, 520, 850, "New Event Item", 520, 850, ResizeMode.CanResizeWithGrip, Nothing, SizeToContent.Manual)
        ' vmItem is passed on once ShowDialog returns.
        CType(Me.DataContext, WC_EventViewModel).AddCommandMethod(vmItem)
    End Sub


End Class
