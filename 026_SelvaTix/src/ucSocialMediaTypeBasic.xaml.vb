' Code-behind for a basic social media type view whose help image opens the view model's KBURL in
' the default browser.
Imports System.Windows.Input
Imports BeltaNo
Imports ElsaRo
Public Class ucSocialMediaTypeBasic
    Inherits BeltaNo.WC_UserControl

    Private Sub imgHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles imgHelp.MouseDown
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(Me.DataContext, WC_SocialMediaTypeViewModel).KBURL)
    End Sub

End Class
