' Brings an already-open explorer workspace tab to the front when the explore link is clicked.
Imports System.Windows
Imports BeltaNo

Public Class ucCapWizMain

    Private Sub lnkExplore_Click(sender As Object, e As RoutedEventArgs)
        ' If no explorer control is open, the click does nothing and opens none.
        If WC_WPFApplicationHelper.IsWorkspaceUserControlOpen(GetType(ucCapWizExplore)) Then
            WC_WPFApplicationHelper.SetSelectedWorkspaceTab("CapWiz Explorer")
        End If
    End Sub

   
End Class
