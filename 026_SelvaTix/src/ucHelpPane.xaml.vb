' Wires each link on the help pane to one static command call, so the pane keeps no state of its
' own. Some links pass a fixed address to a shared command, and others call a command that takes
' no arguments.
Imports System.Windows
Imports BeltaNo

Partial Public Class ucHelpPane
    Inherits WC_UserControl

    ''' <summary>
    ''' InitializeComponent must run first so that the link fields exist and their Handles clauses
    ''' can attach the click handlers below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub lnkReleaseNotes_Click(sender As Object, e As RoutedEventArgs) Handles lnkReleaseNotes.Click
        WC_WPFCommands.Help_ViewReleaseNotes()
    End Sub

    Private Sub lnkSubmitSupportRequest_Click(sender As Object, e As RoutedEventArgs) Handles lnkSubmitSupportRequest.Click
        ' The contact address is hard-coded in this call, so changing the support contact means
        ' editing the code here.
        WC_WPFCommands.Email_SendLocalEmail("support@vendor.example")
    End Sub

    Private Sub lnkViewSupportCaseHistory_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewSupportCaseHistory.Click
        ' Passes a fixed page address to the default-browser command. The other web links below
        ' use the same call with different addresses.
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://support.vendor.example/access/unauthenticated")
    End Sub

    Private Sub lnkBelbenixUniversity_Click(sender As Object, e As RoutedEventArgs) Handles lnkBelbenixUniversity.Click
        WC_WPFCommands.Help_ViewBelbenixUniversity()
    End Sub

    Private Sub lnkBelbenixCommunity_Click(sender As Object, e As RoutedEventArgs) Handles lnkBelbenixCommunity.Click
        WC_WPFCommands.Help_ViewBelbenixCommunity()
    End Sub

    Private Sub lnkBelbeNixURL_Click(sender As Object, e As RoutedEventArgs) Handles lnkBelbeNixURL.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.vendor.example")
    End Sub

    Private Sub lnkBelbenixKB_Click(sender As Object, e As RoutedEventArgs) Handles lnkBelbenixKB.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("https://support.vendor.example/")
    End Sub

    Private Sub lnkGoToAssist_Click(sender As Object, e As RoutedEventArgs) Handles lnkGoToAssist.Click
        ' Like the release-notes handler, this passes no arguments, so the destination is decided
        ' inside the command helper.
        WC_WPFCommands.Help_GoToAssist()
    End Sub
End Class
