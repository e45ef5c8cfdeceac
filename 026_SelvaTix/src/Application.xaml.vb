Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Threading
Imports System.Threading
Imports System.Windows

Public Class Application
    Inherits System.Windows.Application

    ''' <summary>
    ''' Startup order matters: interop, TLS, handlers and culture come before settings load, and the
    ''' Xceed key is set before any grid is created.
    ''' </summary>
    Private Sub Application_StartUp() Handles Me.Startup
        'Enable use of Windows Forms webbrowser component
        System.Windows.Forms.Integration.WindowsFormsHost.EnableWindowsFormsInterop()

        'Only accept SSL certificates that can be verified
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        ' A certificate is accepted only when there are no chain or name errors; any policy error
        ' rejects the connection.
        ServicePointManager.ServerCertificateValidationCallback = Function(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors) sslPolicyErrors = SslPolicyErrors.None

        'Attach handler for Thread Exceptions for the forms message loop.  Note:  When I wrote this code in winforms base a long time ago, the developers found that under certain circumstances, unhandled exceptions were trapped here, but by the WPF dispatch handler.
        'I'm not sure if the circumstances continue, but keeping both handlers for backward compabies
        AddHandler System.Windows.Forms.Application.ThreadException, AddressOf Application_ThreadException

        'Set the browser version to compatibility mode if necessary
        SetIECompatibilityIfNecessary()

        ' This affects only the startup thread, so date and number text parsed or formatted here
        ' uses en-US whatever the machine locale is.
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US") 'yyyy-MM-ddTHH:mm:ss
        Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US") 'yyyy-MM-ddTHH:mm:ss

        System.Windows.Forms.Application.EnableVisualStyles()

        'It's important that we set the xceed license key before any grids are attempted to be loaded
        Xceed.Grid.Licenser.LicenseKey = WC_WPFXceed.GridLicenseKey


        Try
            Dim useNewLoginWindow As Boolean = False

            'If we have a license key file in the app folder
            Dim AppFile As New IO.FileInfo(Process.GetCurrentProcess.MainModule.FileName)
            ' The licence file is looked for next to the running executable, not in the working
            ' directory.
            Dim LicFile As New IO.FileInfo(AppFile.Directory.FullName & "\LicKey.txt")

            ' If this file exists, the local and remote settings steps are skipped entirely.
            If LicFile.Exists Then
                Dim Lic As String = My.Computer.FileSystem.ReadAllText(LicFile.FullName)

                'Then we are running in an IT or Customer environment, and rely soley on settings from that folder
                BelreNo.WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromAppManager(Lic)

            Else
                'First, we want to retrieve the previous machine settings just to see if we have a record here and what needs to be done
                If BelreNo.WC_ApplicationManager.ApplicationInstance.LocalSettingsFileExists Then
                    BelreNo.WC_ApplicationManager.ApplicationInstance.PopulateUserSettingsFromLocalMachine()
                End If

                BelreNo.WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromRemoteServer("")

                ' Saving after the remote load gives the catch block a local file to fall back on
                ' next time.
                BelreNo.WC_ApplicationManager.ApplicationInstance.SaveSettings()

            End If
            'In case the settings file is new (or doesn't have environment), we must check again to see if we should load our testing server
            Dim WSL As New BelreNo.WC_WebserviceLocator()
            ' This runs for both the licence-file and remote paths, once settings are populated.
            WSL.SetWebServiceURLs(False)

            'The old login window is still included in this project and can be selected here
            useNewLoginWindow = True

            Dim useIDserverLogin As Boolean = True
            ' A missing key means the IdentityServer login is used. A value CBool cannot convert
            ' throws into the catch below and shows the settings error message.
            If System.Configuration.ConfigurationManager.AppSettings("UseIdentityServerLogin") IsNot Nothing Then
                useIDserverLogin = CBool(System.Configuration.ConfigurationManager.AppSettings("UseIdentityServerLogin"))
            End If

            If useIDserverLogin = True Then

                ' This is shown directly, so StartupUri stays unset on this path.
                Dim lw As New frmLogin
                lw.Show()

            Else

                ' useNewLoginWindow is always True here, so LoginWindow.xaml is the one opened.
                Me.StartupUri = If(useNewLoginWindow, New System.Uri("LoginWindow.xaml", UriKind.Relative), New System.Uri("WC_LoginWindow.xaml", UriKind.Relative))

            End If

        Catch ex As Exception
            'If an error occurs, we will atempt to load the most recently saved settings file here on this machine
            If BelreNo.WC_ApplicationManager.ApplicationInstance.LocalSettingsFileExists = False Then
                WC_WPFDisplayMessage.DisplayErrorMessage(ex, "There was an error atempting to load your settings from the remote server.  A local settings file was not found at " & BelreNo.WC_ApplicationManager.ApplicationInstance.GetLocalSettingsFileName & ".  The application cannot be started without this information.  " & vbCrLf & ex.Message)
                ' Returning skips the theme and the security handler, and no login window is
                ' opened.
                Return
            Else
                WC_WPFDisplayMessage.DisplayErrorMessage(ex, "There was an error atempting to load your settings from the remote server.  Desktop Connect will atempt to load your most recently saved settings.  " & vbCrLf & ex.Message)

                ' This fallback path opens no login window.
                Try
                    'Run in info mode
                    BelreNo.WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromLocalMachine()
                    BelreNo.WC_ApplicationManager.ApplicationInstance.SaveSettings()
                    Dim WSL As New BelreNo.WC_WebserviceLocator()
                    WSL.SetWebServiceURLs(False)
                Catch ex2 As Exception
                    SelvaTix.WC_WPFDisplayMessage.DisplayErrorMessage(ex2, "")
                End Try

            End If
        End Try

        'Set the forms theme based on user preference
        WC_WPFThemeManager.SetApplicationTheme(WC_WPFThemeManager.GetUserSpecificTheme)

        'Hook into the security changed event for the splash screen
        AddHandler BelreNo.WC_ApplicationManager.ApplicationInstance.SecurityManager.UserSecurityChanged, AddressOf UserSecurityChanged
    End Sub

    ''' <summary>
    ''' This gets called when an unhandled exception is thrown.  One oddity is that it's not placed in the auto-exception log.  Not sure of the reason yet.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Application_DispatcherUnhandledException(ByVal sender As Object, ByVal e As DispatcherUnhandledExceptionEventArgs) Handles Me.DispatcherUnhandledException

        Try
            'We don't use DisplayError method here because that also logs the error, which I think is a bug.
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Exception, "")

        Catch ex As Exception
        Finally
            ' This is in Finally so the app keeps running even if showing the message throws; that
            ' second exception is dropped.
            e.Handled = True
        End Try

    End Sub
    Private Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        WC_WPFDisplayMessage.DisplayErrorMessage(e.Exception, "")
    End Sub

    ''' <summary>
    ''' If the user changes security, re-evaluate the screen visibility and requires
    ''' </summary>
    ''' <param name="UserRoleID"></param>
    ''' <remarks></remarks>
    Private Sub UserSecurityChanged(ByVal UserRoleID As Integer)

    End Sub

    Private Sub SetIECompatibilityIfNecessary()
        'This will set the browser rendering level (Usually 9999 which is unlimited.)
        'Documentation on this is hard to find, and rendering problems are hard to pin down on a certain browser version, which is why most of these attempts to force compatibility often fail.  I spent a considerable amount of time tracking down a rendering bug in 2014 and managed to fix it by having this code in place (build 16473) that seems to allow the browser to use it's best compatibility mode.
        Try

            ' A throwaway WebBrowser is created only to read the installed browser's major
            ' version.
            Dim ieversion As Integer
            Using wb As New System.Windows.Forms.WebBrowser
                ieversion = wb.Version.Major
            End Using

            Dim ieCurrentCompatibilityMode As Integer
            ' For example, version 11 maps to 9999, 8 maps to 8888, and 7 or lower maps to 7000.
            If ieversion >= 9 Then
                ieCurrentCompatibilityMode = 9999
            Else
                If ieversion = 8 Then
                    ieCurrentCompatibilityMode = 8888
                Else
                    ieCurrentCompatibilityMode = 7000
                End If
            End If

            ' CurrentUser is used so no elevation is needed; CreateSubKey opens the key or creates
            ' it.
            Using registryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
                ' The entry is keyed by the process name plus ".exe", so a renamed executable gets
                ' its own entry. An existing value of 9999 or lower is never overwritten.
                If registryKey.GetValue(System.Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe") = Nothing OrElse registryKey.GetValue(System.Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe") > 9999 Then
                    registryKey.SetValue(System.Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe", ieCurrentCompatibilityMode, Microsoft.Win32.RegistryValueKind.DWord)
                End If
            End Using

        Catch ex As Exception

        End Try
    End Sub

End Class
