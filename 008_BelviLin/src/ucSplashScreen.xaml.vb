' Runs when the splash control loads and decides what to start. It reads Version.txt beside the
' executable to choose the Alpha, Beta or Release channel, and asks a web service whether an Alpha
' or Beta channel is allowed. It then does one of two things: it loads content through a
' background worker, or it compares the local executable's file version with the server's. When
' those versions differ, it opens a borderless download dialog for either a full installer or a
' zip of raw files. Otherwise it starts the local executable and shuts down. The Loaded handler,
' the DoWork handler and the launch method all read and overwrite the channel and version fields.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Text
Imports System.Windows

''' <summary>
''' Splash user control whose Loaded handler drives the whole startup decision. No other entry point
''' is shown.
''' </summary>
Public Class ucSplashScreen

#Region " Fields "
    ''' <summary>
    ''' A single activity log shared by the splash helper, the worker and the launch method, so
    ''' their messages land in one place.
    ''' </summary>
    Private mobj_Activity As New WC_ActivityMonitor
    ''' <summary>
    ''' Created in the Loaded handler. The launch method reads its WebServiceFullUrl, so that method
    ''' must not run before the Loaded handler has set this field.
    ''' </summary>
    Private mobj_SS As WC_SplashScreen
    ''' <summary>
    ''' The chosen channel. The Loaded handler writes it, may downgrade it to Release, and the
    ''' DoWork handler overwrites it again from its argument.
    ''' </summary>
    Private mobj_WPFVersion As WC_SplashScreen.VersionEnum
    ''' <summary>
    ''' Folder of the running process's main module, used as the base for Version.txt, the
    ''' Alpha/Beta copies and the raw update zip.
    ''' </summary>
    Private mstr_StartUpPath As String = IO.Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName)
    ''' <summary>
    ''' Full path of the local executable whose file version is compared against the server and
    ''' which is started when no update is needed.
    ''' </summary>
    Private mstr_LocalEXEWPFFile As String = IO.Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName) & "\SelvaTix.exe"
    Private mstr_WebServiceRelativePath As String = "/CALLANIX/External/WCWebServices/WCInternalService.asmx"
    Private mstr_WebServiceFullURL As String = ""
    ''' <summary>
    ''' Default local version, kept when the executable file is missing. Because it differs from the
    ''' server default "2", a missing executable always counts as needing an update.
    ''' </summary>
    Private mstr_LocalVersion As String = "1"
    Private mstr_ServerVersion As String = "2"
    ''' <summary>
    ''' Fallback minimum installer version, replaced only when the installer-version service call
    ''' succeeds with a non-empty string.
    ''' </summary>
    Private mstr_LowestInstallerVersion As String = "12.2.4489.36306"

    Private WithEvents mobj_BackgroundWorker_GetBelbenixContent As New WC_WPFBackgroundWorker
    Private WithEvents mobj_BackgroundWorker_CreateFolder As New WC_WPFBackgroundWorker


#End Region

#Region " Constructors "

    Public Sub New()

        ' This call is required by the designer.
        Me.InitializeComponent()

    End Sub

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Startup sequence. It works out the channel from Version.txt, builds the splash helper,
    ''' checks channel access, then branches on HasInstallerOnServer. Any exception, including ones
    ''' rethrown from the launch method, ends up in the message box at the bottom.
    ''' </summary>
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try

            'Look for "version.txt" within the same folder as the .exe.  
            'If the file does not exist or it is empty then set WPF version to "Release"
            Dim strVersionFilePath As String = mstr_StartUpPath & "\Version.txt"
            Dim strVersionFileText As String = ""
            Dim strVersionNumber As String = ""

            ' On first run the file is created with a default entry containing "Release", so every
            ' later read succeeds and falls through to the Release branch.
            If File.Exists(strVersionFilePath) = False Then
                'File does not exist.  
                'Create 'Version.txt" file and set it to "Release|OU812"
                Dim strValueToWrite As String = "Release|OU812"
                Dim bytesToWrite As Byte() = Encoding.ASCII.GetBytes(strValueToWrite)
                Using fs = File.Create(strVersionFilePath)
                    fs.Write(bytesToWrite, 0, bytesToWrite.Length)
                    fs.Close()
                End Using
            End If

            'Read the text in the file.  
            strVersionFileText = File.ReadAllText(strVersionFilePath)

            ' The match ignores case and checks "alpha" before "beta", so text containing both
            ' counts as Alpha. For "Beta|3" the split gives {"Beta","3"} and the version number
            ' becomes "3". Text with no "|" makes strSplit(1) throw, which the outer Catch
            ' displays.
            If strVersionFileText.ToLower.Contains("alpha") Then
                Dim strSplit As String() = strVersionFileText.Split(New Char() {"|"c})
                mobj_WPFVersion = WC_SplashScreen.VersionEnum.Alpha
                strVersionNumber = strSplit(1).ToString.Trim
            ElseIf strVersionFileText.ToLower.Contains("beta") Then
                Dim strSplit As String() = strVersionFileText.Split(New Char() {"|"c})
                mobj_WPFVersion = WC_SplashScreen.VersionEnum.Beta
                strVersionNumber = strSplit(1).ToString.Trim
            Else
                ' Release leaves strVersionNumber empty. That is harmless because Release skips
                ' the access check below.
                mobj_WPFVersion = WC_SplashScreen.VersionEnum.Release
            End If

            mobj_SS = New WC_SplashScreen
            lblCopyright.Content = " Copyright " & DateTime.Today.Year.ToString()

            ' Prefixes the existing initializing text with a build label. Release keeps the text
            ' unchanged.
            Select Case mobj_WPFVersion
                Case WC_SplashScreen.VersionEnum.Beta
                    lblInitializing.Content = "BETA BUILD " & lblInitializing.Content.ToString
                Case WC_SplashScreen.VersionEnum.Alpha
                    lblInitializing.Content = "ALPHA BUILD " & lblInitializing.Content.ToString

            End Select

            ' Setup runs before WebServiceFullUrl is read on the next lines.
            mobj_SS.PreLoadSetup(mobj_Activity, mobj_WPFVersion)


            Dim blnHasAccess As Boolean = False
            Dim objWCInternalService As New ws_WCInternalService.WCInternalService
            objWCInternalService.Url = mobj_SS.WebServiceFullUrl

            ' Kept in a field so the download view models built later can be given the same URL.
            mstr_WebServiceFullURL = mobj_SS.WebServiceFullUrl


            ' Enables TLS 1.0, 1.1 and 1.2 for outgoing connections. This is process-wide, so it
            ' also applies to the later service calls.
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            ' Only Alpha and Beta are checked with the server, passing the version number taken
            ' from Version.txt. Release is always allowed.
            Select Case mobj_WPFVersion
                Case WC_SplashScreen.VersionEnum.Beta
                    blnHasAccess = objWCInternalService.CheckSyvaTixVersionAccess("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Beta, strVersionNumber)
                Case WC_SplashScreen.VersionEnum.Alpha
                    blnHasAccess = objWCInternalService.CheckSyvaTixVersionAccess("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Alpha, strVersionNumber)
                Case Else
                    blnHasAccess = True

            End Select


            ' A channel the server refuses falls back to Release, so every later step (folder
            ' copy, worker, download paths) uses Release.
            If blnHasAccess = False Then
                mobj_WPFVersion = WC_SplashScreen.VersionEnum.Release
            End If

            ' When this returns False, an Alpha or Beta channel first gets its own copy of the
            ' startup folder, then content loads on the worker. When it returns True, the version
            ' comparison and possible download path runs instead.
            If WC_SplashScreen.HasInstallerOnServer(mobj_Activity, mobj_WPFVersion, mstr_StartUpPath) = False Then
                Select Case mobj_WPFVersion
                    Case WC_SplashScreen.VersionEnum.Beta
                        ' The copy is made only once. An existing Alpha or Beta folder is left as
                        ' it is.
                        If Directory.Exists(mstr_StartUpPath & "\Beta") = False Then
                            CreateCopiedFolder(mstr_StartUpPath & "\Beta")
                        End If

                    Case WC_SplashScreen.VersionEnum.Alpha

                        If Directory.Exists(mstr_StartUpPath & "\Alpha") = False Then
                            CreateCopiedFolder(mstr_StartUpPath & "\Alpha")
                        End If

                End Select

                ' The DoWork handler unpacks this by position: index 0 is the splash helper, index
                ' 1 is the channel.
                Dim arrList() As Object = {mobj_SS, mobj_WPFVersion}
                mobj_BackgroundWorker_GetBelbenixContent.RunWorkerAsync(arrList)

            Else
                LoadSyvaTixOrLaunchInstaller(mobj_Activity, mobj_WPFVersion)
            End If

        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds an Alpha or Beta copy of the startup folder. The destination lies inside the source
    ''' folder, so everything is copied into a temp folder first and from there into the freshly
    ''' created destination.
    ''' </summary>
    Private Sub CreateCopiedFolder(ByVal DestPath As String)

        Dim strDestinationFolder As String = DestPath


        'Create copy temp folder
        Dim strSourceFolder As String = strDestinationFolder.Replace("\Alpha", "\").Replace("\Beta", "\")

        Dim strTempDestFolder As String = IO.Path.GetTempPath & "\WCTemp"

        Dim objDITempDest As DirectoryInfo = New DirectoryInfo(strTempDestFolder)
        ' Both the temp folder and the destination are deleted recursively first, so leftovers
        ' from an earlier run are not mixed into the new copy.
        If objDITempDest.Exists = True Then
            objDITempDest.Delete(True)
        End If

        Dim objDiDestDest As DirectoryInfo = New DirectoryInfo(strDestinationFolder)
        If objDiDestDest.Exists = True Then
            objDiDestDest.Delete(True)
        End If

        objDITempDest.Create()

        ' Clears the read-only flag on everything under the source before copying.
        SetFilesAsNotReadOnly(strSourceFolder)

        ' Overwrite is True here, although the temp folder was just emptied and recreated.
        My.Computer.FileSystem.CopyDirectory(strSourceFolder, objDITempDest.FullName, True)

        'Copy to alpha or beta
        objDiDestDest.Create()
        ' The destination was just recreated empty, so the default non-overwriting copy meets no
        ' conflicts.
        My.Computer.FileSystem.CopyDirectory(objDITempDest.FullName, objDiDestDest.FullName)
    End Sub

    ''' <summary>
    ''' Recursively walks a folder tree and clears the read-only attribute on every file. A failure
    ''' on any file or subfolder is rethrown and stops the walk.
    ''' </summary>
    Public Sub SetFilesAsNotReadOnly(ByVal Dir As String)
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(Dir)
        Dim files() As FileInfo = dirInfo.GetFiles("*.*")
        Dim dirs() As DirectoryInfo = dirInfo.GetDirectories("*.*")
        Dim objFileInfo As FileInfo
        Dim objDirectoryInfo As DirectoryInfo

        For Each objFileInfo In files
            Try
                ' Uses And Not to clear only the ReadOnly bit, keeping every other attribute the
                ' file already has.
                objFileInfo.Attributes = objFileInfo.Attributes And Not FileAttributes.ReadOnly
            Catch ex As Exception
                Throw ex
            End Try
        Next

        For Each objDirectoryInfo In dirs
            Try
                SetFilesAsNotReadOnly(objDirectoryInfo.FullName)
            Catch ex As Exception
                Throw ex
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Worker body. It reads the splash helper and channel from the argument array built in the
    ''' Loaded handler, then loads content for that channel.
    ''' </summary>
    Private Sub mobj_BackgroundWorker_GetBelbenixContent_DoWork(sender As Object, e As DoWorkEventArgs) Handles mobj_BackgroundWorker_GetBelbenixContent.DoWork

        Dim arComponents() As Object = e.Argument
        Dim objSS As WC_SplashScreen = arComponents(0)
        ' Overwrites the shared channel field from the argument, which holds the value the Loaded
        ' handler had when it started the worker.
        mobj_WPFVersion = arComponents(1)

        ' The setting is looked up by name first, so a missing ShowActivity setting is skipped
        ' rather than read. objSS and mobj_SS are the same instance, taken from the argument
        ' array.
        If My.Settings("ShowActivity") IsNot Nothing Then

            If My.Settings.ShowActivity = True Then
                mobj_SS.ShowActivity = True
            End If

        End If

        Select Case mobj_WPFVersion

            Case WC_SplashScreen.VersionEnum.Beta
                objSS.LoadSyvaTix(mobj_Activity, WC_SplashScreen.VersionEnum.Beta)

            Case WC_SplashScreen.VersionEnum.Alpha
                objSS.LoadSyvaTix(mobj_Activity, WC_SplashScreen.VersionEnum.Alpha)

            ' Any value other than Alpha or Beta loads as Release.
            Case Else
                objSS.LoadSyvaTix(mobj_Activity, WC_SplashScreen.VersionEnum.Release)

        End Select

    End Sub

    ''' <summary>
    ''' Runs after the worker finishes and closes the main window in both cases. An error is shown
    ''' to the user first.
    ''' </summary>
    Private Sub mobj_BackgroundWorker_GetBelbenixContent_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_GetBelbenixContent.RunWorkerCompleted

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error)
            Application.Current.MainWindow.Close()
        Else
            Application.Current.MainWindow.Close()
        End If

    End Sub

    ''' <summary>
    ''' Dumps the accumulated activity log to a text file beside the executable, replacing any
    ''' earlier contents.
    ''' </summary>
    Private Sub WriteToTextFile()
        Dim strWriter As New StreamWriter(IO.Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName) & "\TalbeRen_Output.txt", False)
        strWriter.Write(mobj_Activity.Activity)
        strWriter.Close()
    End Sub

    ''' <summary>
    ''' Compares the local executable's file version with the server's version for the channel. If
    ''' they match, it starts the executable and shuts down. If they differ, it shows a download
    ''' dialog for either a full installer or a raw zip, depending on NeedsInstaller. Errors are
    ''' logged and rethrown to the caller.
    ''' </summary>
    Public Sub LoadSyvaTixOrLaunchInstaller(objActivity As WC_ActivityMonitor,
                                              objVersion As WC_SplashScreen.VersionEnum)
        Try

            Dim blnNeedUpdatedVersion As Boolean = False
            Dim objWCInternalService As New ws_WCInternalService.WCInternalService
            objWCInternalService.Url = mobj_SS.WebServiceFullUrl

            objActivity.AddActivity("WCInternalService url " & objWCInternalService.Url)

            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            objActivity.AddActivity("SecurityProtocol =  " & System.Net.ServicePointManager.SecurityProtocol.ToString)

            Dim objFileInfo As New FileInfo(mstr_LocalEXEWPFFile)
            objActivity.AddActivity("WPF EXE " & mstr_LocalEXEWPFFile)

            If objFileInfo.Exists = True Then
                ' Reads the FileVersion resource of the local executable. When the file is absent,
                ' the field keeps its default "1".
                mstr_LocalVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(objFileInfo.FullName).FileVersion
                objActivity.AddActivity("Local Version " & mstr_LocalVersion)
            End If

            Dim strInstallerVersion As String
            Try
                ' Uses the application-wide service instance, not the one created above. Any
                ' failure here is swallowed, leaving the built-in minimum installer version in
                ' place.
                strInstallerVersion = WC_ApplicationManager.ApplicationInstance.WCInternalService.GetInstallerFileVersion("evrator_request")
                objActivity.AddActivity("Current installer version " & strInstallerVersion)

                If strInstallerVersion IsNot Nothing AndAlso strInstallerVersion.Length > 0 Then
                    mstr_LowestInstallerVersion = strInstallerVersion
                End If
            Catch
                'do nothing
            End Try


            ' Asks the server for the latest file version of the selected channel. Anything other
            ' than Alpha or Beta asks for Release.
            Select Case objVersion
                Case WC_SplashScreen.VersionEnum.Beta

                    mstr_ServerVersion = objWCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Beta)
                    objActivity.AddActivity("Beta file version " & mstr_ServerVersion)
                Case WC_SplashScreen.VersionEnum.Alpha

                    mstr_ServerVersion = objWCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Alpha)
                    objActivity.AddActivity("Alpha file version " & mstr_ServerVersion)


                Case Else

                    mstr_ServerVersion = objWCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Release)
                    objActivity.AddActivity("Release file version " & mstr_ServerVersion)


            End Select


            ' Versions are compared only for inequality, not ordering. A server version older than
            ' the local one also triggers an update.
            If NeedUpdatedVersion(mstr_LocalVersion.Trim, mstr_ServerVersion.Trim) = False Then
                blnNeedUpdatedVersion = False
                objActivity.AddActivity("No new version needed.")
            Else
                blnNeedUpdatedVersion = True
                objActivity.AddActivity("New version needed.")
            End If

            If blnNeedUpdatedVersion = False Then
                objActivity.AddActivity("Launching existing file version")
                ' Nothing to update, so the local executable takes over and this launcher exits.
                Process.Start(mstr_LocalEXEWPFFile)
                Application.Current.Shutdown()

            Else
                'Check if installer is needed. If yes then close the current app and launch the installer
                If NeedsInstaller(mstr_LocalVersion, mstr_LowestInstallerVersion) = True Then
                    objActivity.AddActivity("Needs installer.  Downloading installer.")
                    Dim blnUpdateOverride As Boolean = False
                    ' Defaults used when no LicKey.txt exists: no override, and an update date of
                    ' yesterday.
                    Dim dtUpdateDate As Date = Date.Now.AddDays(-1)

                    Dim strLicKeyPath As String = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
                    Dim objLicKey As New FileInfo(strLicKeyPath)
                    If objLicKey.Exists = True Then
                        Dim strLicKey As String = File.ReadAllText(strLicKeyPath)
                        Dim objDset As DataSet = New DataSet
                        objDset = objWCInternalService.GetUpdateDateAndOverrideDataSet(strLicKey, "evrator_request")
                        ' Only the first row of the first returned table is read. An empty result
                        ' throws, which the Catch below logs and rethrows.
                        blnUpdateOverride = CBool(objDset.Tables(0).Rows(0).Item("UpdateOverride"))
                        dtUpdateDate = CDate(objDset.Tables(0).Rows(0).Item("UpdateDate"))
                    End If
                    ' If this condition fails, no dialog is shown. The local executable is started
                    ' instead and the launcher shuts down.
                    If blnUpdateOverride = False And mobj_WPFVersion = WC_SplashScreen.VersionEnum.Release Or mobj_WPFVersion = WC_SplashScreen.VersionEnum.Alpha Or mobj_WPFVersion = WC_SplashScreen.VersionEnum.Beta Then


                        Dim strUpdateDate As String
                        ' Picks the later of the stored update date and now, formatted as a long
                        ' date.
                        If dtUpdateDate > Date.Now Then
                            strUpdateDate = dtUpdateDate.ToLongDateString()
                        Else
                            strUpdateDate = Date.Now.ToLongDateString()
                        End If
                        Dim strDeploymentPath As String = ""
                        'We now need to launch the installer.
                        Dim objConfig As New WC_Config(mobj_Activity, False, mstr_StartUpPath)
                        Dim strInfoURL As String = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107156"
                        ' The deployment root comes from the config setting plus "/client". The
                        ' channel folder and setup.exe are appended below.
                        strDeploymentPath = objConfig.GetSettingValue("Server1_SharedFolderHTTPPath", mobj_Activity) & "/client"

                        Dim objFileDownload As New ucFileDownload
                        Dim objFileDownloadVM As New WC_FileDownloadViewModel
                        objFileDownloadVM.ActivityMontior = objActivity
                        Select Case mobj_WPFVersion
                            Case WC_SplashScreen.VersionEnum.Beta
                                strDeploymentPath = strDeploymentPath & "/beta/setup.exe"
                                strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107203"
                                objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below before installing this release. Note: You need admin rights on your computer to install the updates."


                            Case WC_SplashScreen.VersionEnum.Alpha
                                strDeploymentPath = strDeploymentPath & "/alpha/setup.exe"
                                strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107202"
                                objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below before installing this release. Note: You need admin rights on your computer to install the updates."


                            Case Else
                                strDeploymentPath = strDeploymentPath & "/release/setup.exe"
                                strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107156"
                                objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below before installing this release. Note: You need admin rights on your computer to install the updates."

                        End Select

                        objActivity.AddActivity("Info URL " & strInfoURL)
                        objActivity.AddActivity("Remote File URL " & strDeploymentPath)

                        objFileDownloadVM.DeploymentType = WC_FileDownloadViewModel.DeploymentTypeEnum.Installer
                        objFileDownloadVM.Title = "Important Update Notice:"
                        objFileDownloadVM.LaunchingFileInfoText = "Running the update..."
                        objFileDownloadVM.DownloadCommandText = "Update"

                        ' The installer is saved as setup.exe in the user's temp folder, not in
                        ' the application folder.
                        Dim strLocalFilePath As String = Path.GetTempPath & "setup.exe"
                        objFileDownloadVM.RemoteFileURL = strDeploymentPath
                        objFileDownloadVM.LocalFilePath = strLocalFilePath
                        objFileDownloadVM.LaunchAfterDownload = True
                        objFileDownloadVM.IsInstallerFile = True
                        objFileDownloadVM.LaunchInstallerFileInQuietMode = False
                        objFileDownloadVM.EnableWindowClose = False
                        ' The dialog cannot be closed by the user, and the view model is flagged
                        ' to launch the downloaded installer and close the application when done.
                        objFileDownloadVM.CloseApplicationOnCompletetion = True
                        objFileDownloadVM.KBURL = strInfoURL
                        objFileDownloadVM.UpdateDate = dtUpdateDate
                        objFileDownloadVM.WebServiceFullURL = mstr_WebServiceFullURL
                        objFileDownloadVM.LocalVersion = mstr_LocalVersion
                        objFileDownloadVM.ServerVersion = mstr_ServerVersion
                        objFileDownload.DataContext = objFileDownloadVM

                        ' Fixed 775 by 575 window. Setting min and max to the same values keeps it
                        ' from being resized.
                        Dim objWin As New WC_DialogWindowNoBorder()
                        objWin.Height = 575
                        objWin.MaxHeight = objWin.Height
                        objWin.MinHeight = objWin.Height
                        objWin.Width = 775
                        objWin.MaxWidth = objWin.Width
                        objWin.MinWidth = objWin.Width
                        objWin.Content = objFileDownload
                        objWin.Show()

                        ' The splash window is only hidden, not closed, because the download
                        ' dialog is shown modeless and the application must stay alive while it
                        ' runs.
                        Dim objMainWindow As Window = Window.GetWindow(Me)
                        objMainWindow.Visibility = Visibility.Hidden


                    Else
                        objActivity.AddActivity("Update override is true.  Running " & mstr_LocalEXEWPFFile)

                        Process.Start(mstr_LocalEXEWPFFile)
                        Application.Current.Shutdown()
                    End If


                Else 'We do not need to run the installer.  

                    ' Same dialog setup as the installer branch, but it downloads the channel's
                    ' zip of raw files into the startup folder.
                    objActivity.AddActivity("Downloading raw update files.")

                    Dim strDeploymentPath As String = ""
                    Dim objConfig As New WC_Config(mobj_Activity, False, mstr_StartUpPath)
                    Dim strInfoURL As String = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107156"
                    strDeploymentPath = objConfig.GetSettingValue("Server1_SharedFolderHTTPPath", mobj_Activity) & "/client"

                    Dim objFileDownload As New ucFileDownload
                    Dim objFileDownloadVM As New WC_FileDownloadViewModel
                    objFileDownloadVM.ActivityMontior = objActivity
                    Select Case mobj_WPFVersion
                        Case WC_SplashScreen.VersionEnum.Beta
                            strDeploymentPath = strDeploymentPath & "/beta/selvatix.zip"
                            strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107203"
                            objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below as you download the latest updates."


                        Case WC_SplashScreen.VersionEnum.Alpha
                            strDeploymentPath = strDeploymentPath & "/alpha/selvatix.zip"
                            strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107202"
                            objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below as you download the latest updates."


                        Case Else
                            strDeploymentPath = strDeploymentPath & "/release/selvatix.zip"
                            strInfoURL = "http://support.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID=107156"
                            objFileDownloadVM.InfoText = "Good news! Enhancements are ready for BelbeNix Connect. Please review the release notes below as you download the latest updates."

                    End Select

                    objActivity.AddActivity("Info URL " & strInfoURL)
                    objActivity.AddActivity("Remote File URL " & strDeploymentPath)

                    ' RawFile mode also receives the startup path and local executable path below,
                    ' which the installer branch does not set.
                    objFileDownloadVM.DeploymentType = WC_FileDownloadViewModel.DeploymentTypeEnum.RawFile
                    objFileDownloadVM.Title = "Important Update Notice:"
                    objFileDownloadVM.LaunchingFileInfoText = "Running the update..."
                    objFileDownloadVM.DownloadCommandText = "Update"


                    Dim strLocalFilePath As String = mstr_StartUpPath & "\selvatix.zip"
                    objFileDownloadVM.RemoteFileURL = strDeploymentPath
                    objFileDownloadVM.LocalFilePath = strLocalFilePath
                    objFileDownloadVM.LaunchAfterDownload = True
                    objFileDownloadVM.IsInstallerFile = False
                    objFileDownloadVM.LaunchInstallerFileInQuietMode = False
                    objFileDownloadVM.EnableWindowClose = False
                    objFileDownloadVM.CloseApplicationOnCompletetion = True
                    objFileDownloadVM.KBURL = strInfoURL
                    ' The raw-file path always stamps the current time as the update date. No
                    ' licence lookup is done here.
                    objFileDownloadVM.UpdateDate = Date.Now
                    objFileDownloadVM.WebServiceFullURL = mstr_WebServiceFullURL
                    objFileDownloadVM.LocalVersion = mstr_LocalVersion
                    objFileDownloadVM.ServerVersion = mstr_ServerVersion
                    objFileDownloadVM.StartUpPath = mstr_StartUpPath
                    objFileDownloadVM.LocalEXEPath = mstr_LocalEXEWPFFile
                    objFileDownload.DataContext = objFileDownloadVM

                    Dim objWin As New WC_DialogWindowNoBorder()
                    objWin.Height = 575
                    objWin.MaxHeight = objWin.Height
                    objWin.MinHeight = objWin.Height
                    objWin.Width = 775
                    objWin.MaxWidth = objWin.Width
                    objWin.MinWidth = objWin.Width
                    objWin.Content = objFileDownload
                    objWin.Show()
                    Dim objMainWindow As Window = Window.GetWindow(Me)
                    objMainWindow.Visibility = Visibility.Hidden

                End If


            End If
        Catch ex As Exception
            ' The full base exception text goes to the activity log. A plain Throw then passes the
            ' original exception up to the Loaded handler, which displays it.
            objActivity.AddActivity("Error " & ex.GetBaseException.ToString)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Compares dotted version strings part by part as integers, looping over the installed
    ''' version's parts. The first part where the minimum is larger returns True, and the first
    ''' where it is smaller returns False. For installed "12.2.4400.1" against minimum
    ''' "12.2.4489.36306", parts 0 and 1 tie and part 2 gives 4489 &gt; 4400, so the result is True.
    ''' </summary>
    Private Function NeedsInstaller(ByVal strInstalledVersion As String, ByVal strLowestVersion As String) As Boolean
        Dim blnNeedsInstaller As Boolean = False

        Try
            '1.0.2.1452553073
            Dim index As Integer = 0
            Dim arstrVersions() As String
            Dim arLowestVersion() As String

            arstrVersions = strInstalledVersion.Split(".")
            arLowestVersion = strLowestVersion.Split(".")

            ' Equal versions run through every part without a decision and return False.
            For index = 0 To arstrVersions.Length - 1
                'Check if lowest version is less than installed version
                If CInt(arLowestVersion(index)) > CInt(arstrVersions(index)) Then
                    'Lowest version is higher than installed version. Return True and break
                    blnNeedsInstaller = True
                    Exit For
                ElseIf CInt(arLowestVersion(index)) < CInt(arstrVersions(index)) Then
                    'Lowest version is less than the installed version. Return false.
                    blnNeedsInstaller = False
                    Exit For
                End If

            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return blnNeedsInstaller

    End Function

    Private Function NeedUpdatedVersion(ByVal strClientVersion As String,
                                        ByVal strServerVersion As String) As Boolean

        Dim blnNeedUpdatedVersion As Boolean = False

        Try
            If strClientVersion.ToString.ToLower.Trim <> strServerVersion.ToLower.Trim Then
                blnNeedUpdatedVersion = True
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnNeedUpdatedVersion

    End Function

#End Region

End Class
