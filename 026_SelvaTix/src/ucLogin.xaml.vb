' Drives the login screen and its release-channel switching. When the control loads, it reads the
' channel and code from Version.txt next to the executable and fills the form. It then chooses
' between a license-key dropdown and a password box, and refreshes dependency files. Login checks
' the credentials, then compares the chosen channel with the one loaded at startup. For Alpha or
' Beta it asks the internal service to approve the code, rewrites Version.txt, starts session
' tracking, and swaps the main window. Restart and license-key changes persist the choice to disk
' and relaunch through a separate executable.
Imports System.Windows.Forms.Screen


Imports System.Windows.Threading

Imports BelreNo
Imports TeltaTia
Imports ElsaRo
Imports SyvaLio
Imports BelreNo.ws_WCInternalService
Imports WelviNo

Imports Telerik.Windows.Controls
Imports BeltaNo

Public Class ucLogin
    Inherits WC_UserControl
    Private WithEvents mobj_BackgroundWorker As New WC_WPFBackgroundWorker

    ''' <summary>
    ''' Directory of the running process's main module. Version.txt, SelvaTix.exe and the start
    ''' launcher are all resolved against it, not against the working directory.
    ''' </summary>
    Private mstr_StartUpPath As String = IO.Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName)


    ''' <summary>
    ''' Full path of Version.txt, set in Loaded whether or not the file exists, so the login and
    ''' restart handlers can create or overwrite it later. Until Loaded runs it is empty.
    ''' </summary>
    Private mstr_CodePath As String = ""
    ''' <summary>
    ''' Code read from Version.txt at load, or "Release" when the file names neither alpha nor beta.
    ''' Login compares it with the typed code to decide whether Version.txt must be rewritten.
    ''' </summary>
    Private mstr_VersionCode As String = ""
    ''' <summary>
    ''' Values line up with ddVersion indexes: 0 Release, 1 Beta, 2 Alpha.
    ''' </summary>
    Private Enum VersionEnum
        Release = 0
        Beta = 1
        Alpha = 2
    End Enum

    ''' <summary>
    ''' Channel in force for this launch, taken from Version.txt. If the file is missing or names no
    ''' channel, it keeps its default of Release.
    ''' </summary>
    Private mobj_Version As VersionEnum
    ''' <summary>
    ''' Related database license keys for the current profile. It is bound to ddLicenseKey only when
    ''' non-empty, and the apply-key handler reads its current item.
    ''' </summary>
    Private mobj_LicKeyCollection As WelviNo.WC_ObservableCollection(Of WelviNo.WC_NameValueValue)
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        Try
            '----- Data Binding to Control Items
            txtLicenseKey.Password = WC_ApplicationManager.ApplicationInstance.LicKey

            '----- Set Focus to the Login Grid
            Me.DataContext = WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo
            txtUsername.Focus()

            ' Expected format is "Channel|Code". For example, "Beta| 123 " contains "beta", splits
            ' into "Beta" and " 123 ", and gives code "123" and dropdown index 1.
            Dim lstr_CodePath As String = mstr_StartUpPath & "\Version.txt"
            Dim lobj_FileInfo As New System.IO.FileInfo(lstr_CodePath)

            If lobj_FileInfo.Exists = True Then
                mstr_CodePath = lstr_CodePath

                Dim Code As String = ""
                Code = System.IO.File.ReadAllText(lstr_CodePath)

                ' The match is a case-insensitive substring test, and alpha is tested before beta,
                ' so a file containing both words counts as Alpha.
                If Code.ToLower.Contains("alpha") Then
                    Dim strarr() As String
                    strarr = Code.Split("|")

                    txtVersionCode.Text = strarr(1).ToString.Trim
                    mstr_VersionCode = strarr(1).ToString.Trim
                    ddVersion.SelectedIndex = 2
                    mobj_Version = VersionEnum.Alpha
                    Image1.Visibility = Windows.Visibility.Visible
                    txtblkAlphaMessage.Visibility = Windows.Visibility.Visible
                ElseIf Code.ToLower.Contains("beta") Then
                    Dim strarr() As String
                    strarr = Code.Split("|")
                    txtVersionCode.Text = strarr(1).ToString.Trim
                    mstr_VersionCode = strarr(1).ToString.Trim
                    ddVersion.SelectedIndex = 1
                    mobj_Version = VersionEnum.Beta
                    Image2.Visibility = Windows.Visibility.Visible
                    txtblkBetaMessage.Visibility = Windows.Visibility.Visible
                Else
                    ' For Release the code box is blank but the stored code is "Release", so the
                    ' two differ and the next Release login rewrites Version.txt. When the file is
                    ' missing, both stay empty and no rewrite occurs.
                    txtVersionCode.Text = ""
                    mstr_VersionCode = "Release"

                End If
            Else
                mstr_CodePath = lstr_CodePath
            End If
			
			
			' Runs after the channel from Version.txt has already set ddVersion.SelectedIndex.
			' Outside the internal corporate database, the Alpha item at index 2 is removed from
			' the dropdown.
			If Not BelreNo.WC_WelraNoUtilities.IsInternalCorpDatabase Then
                ddVersion.Items.RemoveAt(2)
            End If
			
            Dim lobj_LicKey As New BelreNo.WC_WelraNoUtilities
            mobj_LicKeyCollection = New WelviNo.WC_ObservableCollection(Of WelviNo.WC_NameValueValue)(lobj_LicKey.GetRelatedDatabaseLicenseKeys(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID))

            ' With at least one related key, the password box is hidden and the user picks from
            ' the list instead. Value2 is the key that is applied, and Name is what is shown.
            If mobj_LicKeyCollection.Count > 0 Then
                ddLicenseKey.ItemsSource = mobj_LicKeyCollection.CollectionView
                ddLicenseKey.DisplayMemberPath = "Name"
                ddLicenseKey.SelectedValuePath = "Value2"
                ' Keeps CollectionView.CurrentItem tracking the dropdown selection, which
                ' lnkApplyLicenseKey_Click relies on to read the chosen key.
                ddLicenseKey.IsSynchronizedWithCurrentItem = True

                ddLicenseKey.Visibility = Windows.Visibility.Visible
                txtLicenseKey.Visibility = Windows.Visibility.Hidden
                lblLicKeyHelp.Text = "To change your BelbeNix Connect database, please select your organization from the list below.  If you need assistance, please contact BelbeNix Support by calling 555-010-0199."
            End If

            ' These are the last steps of Loaded, so any exception earlier in the method skips the
            ' file updates and goes straight to the error display.
            Dim lobj_DependencyFileDownloader As New WC_DependencyFileDownload
            lobj_DependencyFileDownloader.UpdateBelbenixStartFileIfNecessary()
            lobj_DependencyFileDownloader.UpdateBelbenixDependencyXceedFilesIfNecessary()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub


    '------------------------------------------------------------------------
    ' Summary:  Validate the user information that was entered and log user into the application if successful
    '------------------------------------------------------------------------
    Private Sub btnLogin_Click(sender As Object, e As RoutedEventArgs) Handles lnkLogin.Click
        '----- Disable Login Button and Text Fields
        lnkLogin.IsEnabled = False
        ' DoEvents lets the disabled state repaint before the blocking validation and service
        ' calls below.
        txtPassword.IsEnabled = False
        txtUsername.IsEnabled = False
        WC_WPFApplicationHelper.DoEvents()

        Try
            Dim lbln_AllowApp As Boolean = False
            ' Username and password are trimmed before validation. Every later step runs only when
            ' this check passes.
            If (WC_UserManager.IsValidUser(txtUsername.Text.Trim, txtPassword.Password.Trim, WC_ApplicationManager.ApplicationInstance)) Then

                '----- Check Version and Code
                Select Case ddVersion.SelectedIndex
                    ' The channel chosen in the dropdown must match the one loaded at startup,
                    ' because the running build belongs to that channel. A mismatch is tolerated
                    ' only under a debugger. Otherwise the user is told to relaunch, the inputs
                    ' are re-enabled, and the handler returns.
                    Case 2 '----- Alpha
                        If mobj_Version = VersionEnum.Alpha Then
                            ' Alpha and Beta access is decided by the internal service from the
                            ' channel and the trimmed code. Release needs no code and is allowed
                            ' outright.
                            lbln_AllowApp = WC_ApplicationManager.ApplicationInstance.WCInternalService.CheckSyvaTixVersionAccess("evrator_request", SyvaTixWPFVersion.Alpha, txtVersionCode.Text.Trim)
                        Else
                            If Debugger.IsAttached Then
                                lbln_AllowApp = WC_ApplicationManager.ApplicationInstance.WCInternalService.CheckSyvaTixVersionAccess("evrator_request", SyvaTixWPFVersion.Alpha, txtVersionCode.Text.Trim)
                            Else
                                WC_WPFDisplayMessage.DisplayWarningMessage("You have changed the version selection.  Please either change the selection back to Alpha or click on the 'Relaunch and Login' button to apply the version change.")
                                lnkLogin.IsEnabled = True
                                txtPassword.IsEnabled = True
                                txtUsername.IsEnabled = True
                                Exit Sub
                            End If
                   
                        End If
                    Case 1 '----- Beta
                        If mobj_Version = VersionEnum.Beta Then
                            lbln_AllowApp = WC_ApplicationManager.ApplicationInstance.WCInternalService.CheckSyvaTixVersionAccess("evrator_request", SyvaTixWPFVersion.Beta, txtVersionCode.Text.Trim)
                        Else
                            If Debugger.IsAttached Then
                                lbln_AllowApp = WC_ApplicationManager.ApplicationInstance.WCInternalService.CheckSyvaTixVersionAccess("evrator_request", SyvaTixWPFVersion.Beta, txtVersionCode.Text.Trim)
                            Else
                                WC_WPFDisplayMessage.DisplayWarningMessage("You have changed the version selection.  Please either change the selection back to Beta or click on the 'Relaunch and Login' button to apply the version change.")
                                lnkLogin.IsEnabled = True
                                txtPassword.IsEnabled = True
                                txtUsername.IsEnabled = True
                                Exit Sub
                            End If
                          
                        End If

                    ' Also catches any index other than 1 or 2, including no selection, which is
                    ' treated as Release.
                    Case Else '----- Release
                        If mobj_Version = VersionEnum.Release Then
                            lbln_AllowApp = True
                        Else
                            If Debugger.IsAttached Then
                                lbln_AllowApp = True
                            Else
                                WC_WPFDisplayMessage.DisplayWarningMessage("You have changed the version selection.  Please either change the selection back to Release or click on the 'Relaunch and Login' button to apply the version change.")
                                lnkLogin.IsEnabled = True
                                txtPassword.IsEnabled = True
                                txtUsername.IsEnabled = True
                                Exit Sub
                            End If

                        End If

                End Select
				
				'----- Everything checks out.
                If (lbln_AllowApp) Then


                    '----- Updates the Version.txt File automatically 
                    If Not txtVersionCode.Text.Trim = mstr_VersionCode Then

                        ' Writes "Alpha|code", "Beta|code" or the fixed Release line, in the same
                        ' format that Loaded parses. The StreamWriter overwrites the whole file
                        ' rather than appending.
                        If System.IO.File.Exists(mstr_CodePath) Then
                            Dim sw As New System.IO.StreamWriter(mstr_CodePath)
                            Select Case ddVersion.SelectedIndex
                                Case 2
                                    sw.Write("Alpha|" & txtVersionCode.Text.Trim)
                                Case 1
                                    sw.Write("Beta|" & txtVersionCode.Text.Trim)
                                Case Else
                                    sw.Write("Release|OU812")
                            End Select


                            sw.Close()
                        Else
                            ' The empty file is created and its handle released before the writer
                            ' opens the same path.
                            System.IO.File.Create(mstr_CodePath).Close()
                            Dim sw As New System.IO.StreamWriter(mstr_CodePath)
                            Select Case ddVersion.SelectedIndex
                                Case 2
                                    sw.Write("Alpha|" & txtVersionCode.Text.Trim)
                                Case 1
                                    sw.Write("Beta|" & txtVersionCode.Text.Trim)
                                Case Else
                                    sw.Write("Release|OU812")
                            End Select

                            sw.Close()
                        End If
                    End If


                    Dim lstr_DesktopClientFileVersion As String = ""
                    Dim lstr_BelbeNixStartFileVersion As String = ""
                    ' If either version lookup fails, its value stays empty and session tracking
                    ' still starts with the other values.
                    Try
                        lstr_DesktopClientFileVersion = WC_WPFApplicationHelper.GetSelvaTixFileVersion()
                        lstr_BelbeNixStartFileVersion = WC_WPFApplicationHelper.GetBelviLinFileVersion()
                    Catch

                    End Try
                    WC_WPFCommonDataManager.WC_SessionManager.InitializeUserSessionTracking(WC_ApplicationManager.ApplicationInstance.WC_UserNum,
                                                                                                Environment.MachineName,
                                                                                                   Environment.OSVersion.VersionString,
                                                                                                   lstr_DesktopClientFileVersion,
                                                                                                   lstr_BelbeNixStartFileVersion)

                    '----- Validate License Key and Window
                    Dim lmain_MainWindow = New WC_MainWindow
                    Dim lmain_CurrentMainWindow As Window = Application.Current.MainWindow

                    Select Case ddVersion.SelectedIndex
                        Case 2
                            ' The title carries the channel and organization name. Beta logins
                            ' also send a notification email, but only when the user's address
                            ' passes validation.
                            lmain_MainWindow.Title = "BelbeNix Connect - ALPHA - " & WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo.OrgName
                        Case 1
                            lmain_MainWindow.Title = "BelbeNix Connect - BETA - " & WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo.OrgName
                            Dim emailutilities As New BelreNo.WC_EmailUtilities
                            If BelreNo.WC_EmailUtilities.IsValidEmail(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Email) Then
                                emailutilities.SendEmail("betanotifications@notify.example", "Beta Notifications", BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Email, BelreNo.WC_ApplicationManager.ApplicationInstance.WC_FullName, "Beta Login - " & WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo.OrgName,
                                                  "Beta Login Trigger",
                                                  False)
                            End If
                        Case Else
                            lmain_MainWindow.Title = "BelbeNix Connect - " & WC_WPFCommonDataManager.AssociationInfoManager.GetAssociationInfo.OrgName
                    End Select

                    ' For example "BelbeNix Connect - BETA - Org" becomes "BelbeNix Connect Core -
                    ' BETA - Org".
                    If (New WC_ProductLicenseManager).HasSyvaTixCore Then
                        lmain_MainWindow.Title = lmain_MainWindow.Title.Replace("BelbeNix Connect", "BelbeNix Connect Core")
                    End If
                    ' The new window becomes Application.Current.MainWindow before the old one
                    ' closes. Under WPF's OnMainWindowClose shutdown mode, closing the registered
                    ' main window would otherwise end the application.
                    Application.Current.MainWindow = lmain_MainWindow

                    WC_WPFCommands.Message_BelbeNixInvoiceMessageDisplay()
                    lmain_MainWindow.Show()
                    lmain_MainWindow.Focus()
                    ' Closing the previous main window removes this login control with it.
                    lmain_CurrentMainWindow.Close()
                Else
                    WC_WPFDisplayMessage.DisplayWarningMessage("You have entered a bad version/code combination.  Please try again.")
                End If
            Else
                WC_WPFDisplayMessage.DisplayWarningMessage("The username and password entered are not valid.")
            End If

        Catch ex As Exception
            ' Any exception during login, including from the service or file writes, is shown as a
            ' plain message. Control then falls through to re-enable the inputs.
            MessageBox.Show(ex.Message)
        End Try

        ' Reached after success, rejection or an exception, so the inputs come back whenever the
        ' handler does not exit early.
        lnkLogin.IsEnabled = True
        txtPassword.IsEnabled = True
        txtUsername.IsEnabled = True
    End Sub
    Private Sub lnkAdvanced_Click(sender As Object, e As RoutedEventArgs) Handles lnkAdvanced.Click
        ' Toggles the advanced grid, which holds the channel and code fields, and keeps the link
        ' text in step with its state.
        If grdAdvanced.Visibility = Windows.Visibility.Collapsed Then
            lnkAdvanced.Content = "Hide Advanced"
            grdAdvanced.Visibility = Windows.Visibility.Visible
        Else
            lnkAdvanced.Content = "Advanced"
            grdAdvanced.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    Private Sub lnkApplyLicenseKey_Click(sender As Object, e As RoutedEventArgs) Handles lnkApplyLicenseKey.Click
        ' The whole control stays disabled on success until the window closes. It is re-enabled
        ' only when the key is rejected.
        IsEnabled = False

        Dim lstr_LicenseFileName As String = BelreNo.WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
        Dim lstr_LicenseKey As String = txtLicenseKey.Password

        Dim lobj As New BelreNo.WC_WelraNoUtilities
        If ddLicenseKey.Visibility = Windows.Visibility.Visible Then
            ' When the dropdown is in use, the typed password is ignored and Value2 of the
            ' collection's current item is used. That item follows the selection through
            ' IsSynchronizedWithCurrentItem.
            lstr_LicenseKey = DirectCast(mobj_LicKeyCollection.CollectionView.CurrentItem, WelviNo.WC_NameValueValue).Value2
        End If

        If lobj.IsValidLicenseKey(lstr_LicenseKey) = True Then
            ' Replaces LicKey.txt in the application folder, since the append flag is False.
            My.Computer.FileSystem.WriteAllText(lstr_LicenseFileName, lstr_LicenseKey, False)

            WC_WPFDisplayMessage.DisplayInformationMessage("BelbeNix Connect will now restart to apply your License Key changes.", "License Key Change")

            ' Under a debugger no new instance is started, and the current window simply closes.
            If debugger.IsAttached = False Then
	            Dim lobj_ProcessLicLaunch As Process = Process.Start(mstr_StartUpPath & "\SelvaTix.exe")
	            ' Waits until the new instance can take input before closing this one, so the two
	            ' do not overlap with nothing on screen.
	            lobj_ProcessLicLaunch.WaitForInputIdle()
	        End if
            dim lmain_CurrentMainWindow as window = CType(Application.Current.MainWindow, window)
            lmain_CurrentMainWindow.Close()
        Else
            WC_WPFDisplayMessage.DisplayInformationMessage("The License Key entered is not valid.", "Error")
            IsEnabled = True
        End If
    End Sub

    Private Sub lnkCLose_Click(sender As Object, e As RoutedEventArgs) Handles lnkClose.Click
        Application.Current.Shutdown()
    End Sub

    Private Sub cmdRestart_Click(sender As Object, e As RoutedEventArgs) Handles cmdRestart.Click
        ' Same Version.txt format as the login handler. It is written unconditionally here, so the
        ' relaunched process starts in the channel now selected.
        If System.IO.File.Exists(mstr_CodePath) Then
            Dim sw As New System.IO.StreamWriter(mstr_CodePath)
            Select Case ddVersion.SelectedIndex
                Case 2
                    sw.Write("Alpha|" & txtVersionCode.Text.Trim)
                Case 1
                    sw.Write("Beta|" & txtVersionCode.Text.Trim)
                Case Else
                    sw.Write("Release|OU812")
            End Select

            sw.Close()
        Else
            ' The file is created empty and closed first, then written through a fresh
            ' StreamWriter.
            System.IO.File.Create(mstr_CodePath).Close()
            Dim sw As New System.IO.StreamWriter(mstr_CodePath)
            Select Case ddVersion.SelectedIndex
                Case 2
                    sw.Write("Alpha|" & txtVersionCode.Text.Trim)
                Case 1
                    sw.Write("Beta|" & txtVersionCode.Text.Trim)
                Case Else
                    sw.Write("Release|OU812")
            End Select

            sw.Close()
        End If
        Dim lstr_BelbenixStartFileName As String = mstr_StartUpPath & "\Belbenix_Start.exe"
        Select Case ddVersion.SelectedIndex
            Case 2
                WC_WPFDisplayMessage.DisplayInformationMessage("Belbenix Connect will now restart in Alpha mode.  This may take a few moments.", "Version Change")
            Case 1
                WC_WPFDisplayMessage.DisplayInformationMessage("Belbenix Connect will now restart in Beta mode.  This may take a few moments.", "Version Change")
            Case Else
                WC_WPFDisplayMessage.DisplayInformationMessage("Belbenix Connect will now restart in Release mode.  This may take a few moments.", "Version Change")
        End Select
        ' The relaunch goes through Belbenix_Start.exe, not SelvaTix.exe, after the new channel is
        ' written to Version.txt.
        Dim lobj_ProcessLogin As Process = Process.Start(lstr_BelbenixStartFileName)
        ' Waits for the launcher to become idle before closing this window. If Process.Start
        ' returns Nothing this call throws, and no handler in this method catches it.
        lobj_ProcessLogin.WaitForInputIdle()

        Dim lmain_CurrentMainWindow As Window = Application.Current.MainWindow
        lmain_CurrentMainWindow.Close()
    End Sub

    Private Sub ddVersion_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ddVersion.SelectionChanged
        ' A code is asked for only for Alpha and Beta, and the label names the channel. For
        ' Release, both the box and the label are collapsed.
        If ddVersion.SelectedIndex = 2 Then
            txtVersionCode.Visibility = Windows.Visibility.Visible
            lblCode.Content = "Alpha Code:"
            lblCode.Visibility = Windows.Visibility.Visible
        ElseIf ddVersion.SelectedIndex = 1 Then
            txtVersionCode.Visibility = Windows.Visibility.Visible
            lblCode.Content = "Beta Code:"
            lblCode.Visibility = Windows.Visibility.Visible
        Else
            txtVersionCode.Visibility = Windows.Visibility.Collapsed
            lblCode.Visibility = Windows.Visibility.Collapsed

        End If

    End Sub


End Class
