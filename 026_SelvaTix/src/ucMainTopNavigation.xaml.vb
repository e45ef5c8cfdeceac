' Top navigation control that answers menu clicks for help, news, release notes, a community page,
' password change, a trace-route console, a connection speed test, screenshots and About. The
' handlers share no state. Several hand off to shared command helpers. Others open a web page in
' an in-app workspace tab or the default browser, or start an external process. The interface
' member passes a menu item's visibility through to the contained menu control.
Imports System.Windows
Imports System.Windows.Input
Imports BelreNo
Imports TeltaTia
Imports Belbenix.MVVM
Imports WelviNo
Imports BeltaNo
Imports ElsaRo

Public Class ucMainTopNavigation
    Inherits WC_UserControl
    Implements IMainTopNavigation

#Region "Navigation"

    Private Sub BelbeNixNewsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixNewsToolStripMenuItem.Click
        WC_WPFCommands.Help_BelbenixNewsDisplay()
    End Sub

    Private Sub SeeLatestEnhancementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSeeLatestEnhancementsToolStripMenuItem.Click
        Const URL As String = "https://support.vendor.example/hc/en-us/sections/205510768-Release-Notes?utm_source=SmartClient&utm_medium=SmartClientRecentReleaseMenu"
        ' The release notes open inside the application in a web browser control hosted as a
        ' workspace tab, not in the external browser.
        Dim wc As New ucWebBrowser() With {.URL = URL}
        WC_WPFApplicationHelper.AddWorkspaceTab(wc, "Release Notes", "", False, True)
    End Sub

    Private Sub SyvaTixHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSyvaTixHelpToolStripMenuItem.Click
        WC_WPFCommands.Help_ViewSyvaTixHelp()
    End Sub

    Private Sub BelbeNixCommunityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixCommunityToolStripMenuItem.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.community.example")
    End Sub

    Private Sub ChangeYourPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuChangeYourPasswordToolStripMenuItem.Click
        ' ShowDialog is modal, so this handler blocks until the password form is closed.
        Dim singleInstanceForm As System.Windows.Forms.Form = New Belbenix.frmChangeUserPassword()
        singleInstanceForm.WindowState = System.Windows.Forms.FormWindowState.Normal
        singleInstanceForm.ShowDialog()
    End Sub

    Private Sub TraceRouteTroubleshooterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTraceRouteTroubleshooterToolStripMenuItem.Click
        Dim myProcess As New ProcessStartInfo()

        ' The system path is wrapped in quotes so that a directory containing spaces still
        ' resolves as a single executable path.
        myProcess.FileName = """" + Environment.SystemDirectory + "\cmd.exe" + """"

        Try
            myProcess.UseShellExecute = True
            myProcess.ErrorDialog = True
            ' The /k switch keeps the console open after tracert ends so the output stays
            ' readable. Quotes are removed from the host name so that it stays one quoted
            ' argument; for example, my"host becomes tracert "myhost".
            myProcess.Arguments = "/k tracert """ & Replace(WC_ApplicationManager.ApplicationInstance.Host, """", "") & """"
            Process.Start(myProcess)
        Catch ex As Exception
            ' The error text includes the file name so a bad system path is visible to the user.
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "File:  " + myProcess.FileName & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub TestYourConnectionSpeedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTestYourConnectionSpeedToolStripMenuItem.Click
        Const URLSpeedTestWebsite As String = "http://www.speakeasy.net/speedtest/"
        Cursor = Cursors.Wait
        Try
            Process.Start(URLSpeedTestWebsite)
        Catch ex As Exception
            Throw ex
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub GetScreenShotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGetScreenShotToolStripMenuItem.Click
        Dim c As New WC_WPFScreenShot()
        ' The user is told the screenshot is on the clipboard as soon as this call returns.
        c.GetScreenShot(True)
        WC_WPFDisplayMessage.DisplayInformationMessage("A screenshot image has been added to your clipboard.  You may now paste it into an application such as an email message to display it.", Nothing)
    End Sub

    Private Sub AboutBelbeNixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAboutBelbeNixToolStripMenuItem.Click
        WC_WPFCommands.Help_About()
    End Sub
#End Region


#Region "IMainTopNavigation Members"
    Public Sub ShowQboDesktopRevenueClassTypeCodesMenuItem(Show As Boolean) Implements IMainTopNavigation.ShowQboDesktopRevenueClassTypeCodesMenuItem
        ' This only passes the flag on; the menu item itself belongs to the embedded main menu
        ' control.
        ucMainMenuUserControl.ShowQboDesktopRevenueClassTypeCodesMenuItem(Show)
    End Sub
#End Region


End Class
