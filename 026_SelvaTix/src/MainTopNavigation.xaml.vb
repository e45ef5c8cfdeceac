' Builds the top navigation bar's view model when the window loads and sends its help-menu clicks
' to shared command helpers, web pages or local processes. The Loaded handler fills a
' MainTopNavigationViewModel with the current user name and a login timestamp, sets it as the
' DataContext for bindings, and hides the license viewer entry for users who are not admins. Most
' click handlers just forward to WC_WPFCommands, while the trace route and speed test items start
' processes themselves. The class also implements IMainTopNavigation, so other code can toggle a
' menu item inside the embedded main menu control.
Imports System.Windows
Imports System.Windows.Input
Imports BelreNo

Public Class MainTopNavigation
    Implements IMainTopNavigation

    Private Sub Window_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Dim mvm As MainTopNavigationViewModel = New MainTopNavigationViewModel
        mvm.Username = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' The "G" format gives the culture's general short date with long time, taken once when
        ' the window loads.
        mvm.LoginTime = Date.Now.ToString("G")
        Me.DataContext = mvm
        ' The entry is only collapsed here and never made visible again, so the admin flag must be
        ' set before Loaded fires.
        If WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin = False Then
            mnuProductLicenseViewer.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub

#Region "RIBBON BUTTONS>SyvaTix"

    Private Sub BelbeNixNewsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixNewsToolStripMenuItem.Click
        WC_WPFCommands.Help_BelbenixNewsDisplay()
    End Sub

    Private Sub SeeLatestEnhancementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSeeLatestEnhancementsToolStripMenuItem.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication("https://support.example/hc/en-us/sections/205510768-Release-Notes?utm_source=SmartClient&utm_medium=SmartClientRecentReleaseMenu", String.Empty, False, False, True, False)
    End Sub

    ''' Help > SyvaTix Help
    Private Sub SyvaTixHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSyvaTixHelpToolStripMenuItem.Click
        WC_WPFCommands.Help_ViewSyvaTixHelp()
    End Sub

    Private Sub mnuGettingStartedGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGettingStartedGuideToolStripMenuItem.Click
        ' This opens the page with the same arguments as the release notes item, unlike the
        ' community item, which goes to the default browser.
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication("https://help.example/hc/en-us/categories/360001578092-Getting-Started-Training-Guide", String.Empty, False, False, True, False)
    End Sub


    Private Sub BelbeNixCommunityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixCommunityToolStripMenuItem.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.community.example")
    End Sub

    Public Sub ConnectGoToAssistMenuItem_Click(sender As Object, e As EventArgs) Handles mnuConnectGoToAssistMenuItem.Click
        WC_WPFCommands.Help_GoToAssist()
    End Sub

    Private Sub TraceRouteTroubleshooterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTraceRouteTroubleshooterToolStripMenuItem.Click
        Dim psi As New ProcessStartInfo
        ' The quotes around the path keep it as one file name if the system directory contains
        ' spaces.
        psi.FileName = """" & Environment.SystemDirectory & "\cmd.exe"""
        Try
            psi.UseShellExecute = True
            ' ErrorDialog only takes effect when UseShellExecute is True, so the OS shows its own
            ' dialog if the start fails.
            psi.ErrorDialog = True
            ' /k keeps the console open after tracert ends so the user can read the hops, and
            ' removing quotes from the host stops it from closing the quoted argument early.
            psi.Arguments = "/k tracert """ & Replace(WC_ApplicationManager.ApplicationInstance.Host, """", "") & """"
            Process.Start(psi)
        Catch ex As Exception
            ' The message includes the quoted file name so the user can see which executable
            ' failed to start.
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "File:  " & psi.FileName & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub TestYourConnectionSpeedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTestYourConnectionSpeedToolStripMenuItem.Click
        ' The wait cursor covers the time it takes to hand the URL to the shell.
        Me.Cursor = Cursors.Wait
        Try
            System.Diagnostics.Process.Start("http://www.speakeasy.net/speedtest/")
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub GetScreenShotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGetScreenShotToolStripMenuItem.Click
        Dim ss As New WC_WPFScreenShot

        ' The message below tells the user the captured image is now on the clipboard.
        ss.GetScreenShot(True)
        WC_WPFDisplayMessage.DisplayInformationMessage("A screenshot image has been added to your clipboard.  You may now paste it into an application such as an email message to display it.", Nothing)
    End Sub

    Private Sub AboutBelbeNixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAboutBelbeNixToolStripMenuItem.Click
        WC_WPFCommands.Help_About()
    End Sub

    Private Sub ProductLicenseViewerMenutItem_Click(sender As Object, e As EventArgs) Handles mnuProductLicenseViewer.Click
        WC_WPFCommands.Help_OpenProductLicenseViewer()
    End Sub


    ''' <summary>
    ''' The call goes through the interface to the inner user control, so callers never need to
    ''' reach the menu control directly.
    ''' </summary>
    Public Sub ShowQboDesktopRevenueClassTypeCodesMenuItem(ByVal Show As Boolean) Implements IMainTopNavigation.ShowQboDesktopRevenueClassTypeCodesMenuItem
        ucMainMenuUserControl.ShowQboDesktopRevenueClassTypeCodesMenuItem(Show)
    End Sub


    Private Sub mnuFeedbackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFeedbackToolStripMenuItem.Click
        WC_WPFCommands.OpenSyvaTixFeedback()
    End Sub

#End Region

End Class
