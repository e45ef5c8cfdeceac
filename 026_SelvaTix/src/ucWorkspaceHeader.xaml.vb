' A tab header whose close button asks the tab's hosted workspace control for permission and then
' removes the tab's model from the main tab container. A progress bar runs around the check.
Imports BeltaNo
Public Class ucWorkspaceHeader
    Inherits WC_UserControl

    Private Sub btnTabCloseButton_click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnTabCloseButton.Click
        WC_WPFApplicationHelper.ShowStatusProgressBar()
        ' The click's sender is expected to be the RadTabItem. The tab's content holds the
        ' workspace control one level down.
        Dim lobj_PassedTabItem As Telerik.Windows.Controls.RadTabItem = TryCast(sender, Telerik.Windows.Controls.RadTabItem)
        If lobj_PassedTabItem.Content IsNot Nothing AndAlso _
            lobj_PassedTabItem.Content.Content IsNot Nothing AndAlso _
            TypeOf lobj_PassedTabItem.Content.Content Is WC_UserControl Then
            Dim lobj_WC_UserControl As BeltaNo.WC_UserControl = lobj_PassedTabItem.Content.Content
            If lobj_WC_UserControl.IsWorkSpaceControl Then
                ' Raising the closing event gives the control a chance to set WorkspaceCanClose
                ' before it is read on the next line.
                lobj_WC_UserControl.RaiseWorkspaceClosingEvent(sender, e)
                If lobj_WC_UserControl.WorkspaceCanClose Then
                    ' The tab is removed through its data-context model, not the visual item.
                    WC_WPFApplicationHelper.GetMainTabContainer.Tabs.Remove(TryCast(lobj_PassedTabItem.DataContext, WC_WPFTabItemModel))
                End If
            End If
        End If
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

End Class
