Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports TeltaTia
Imports ElsaRo
Imports BeltaNo

Public Class ucUsersEditor
    Inherits WC_UserControl

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(Me.DataContext, WC_UserViewModel).KBURL)
    End Sub

    Private Sub chkSelect_Click(sender As Object, e As RoutedEventArgs)
        ' Grab the datacontext.
        Dim o = CType(sender, WC_CheckBox).DataContext
        ' Reset the selected item collection so we can track individually.
        dgData.SelectedItem = o
    End Sub
End Class
