' Decides whether the installed desktop application is out of date and starts its update. The
' constructor reads a Version.txt file in the application folder to pick a channel: alpha, beta or
' release. That channel then selects both which latest version number the internal web service
' reports and which server folder the installer comes from. ApplicationRequiresUpdate compares the
' running executable's file version with the server's number. DownloadAndRunSyvaTixUpdateInstaller
' passes the channel's installer URL to a shared dialog command.
Imports BelreNo
Imports BelreNo.ws_WCInternalService

Public Class WC_WPFApplicationUpdater

    Private mstr_SelvaTixInstallerFileName As String = "setup.exe"
    Private mstr_SelvaTixApplicationFileName As String = "selvatix.exe"
    ''' <summary>
    ''' The channel is set only in the constructor, so every later lookup uses the channel read at
    ''' construction.
    ''' </summary>
    Private mobj_CurrentlyRunningVersion As VersionEnum = VersionEnum.Release

    Public Enum VersionEnum
        Release
        Beta
        Alpha
    End Enum

    Public Sub New()

        'lets figure out if this is was the release version or beta version
        Dim fiCurrentVersion As New IO.FileInfo(WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\Version.txt")
        If fiCurrentVersion.Exists Then

            ' Text is lowered and trimmed, so a file holding " Beta" plus a trailing newline
            ' selects Beta. Any other content, including an empty file, falls back to Release.
            Select Case My.Computer.FileSystem.ReadAllText(fiCurrentVersion.FullName).ToLower.Trim
                Case "alpha"
                    mobj_CurrentlyRunningVersion = VersionEnum.Alpha
                Case "beta"
                    mobj_CurrentlyRunningVersion = VersionEnum.Beta
                Case Else
                    mobj_CurrentlyRunningVersion = VersionEnum.Release
            End Select

        Else
            mobj_CurrentlyRunningVersion = VersionEnum.Release
        End If

    End Sub

    Public ReadOnly Property SelvaTixApplicationFileName() As String
        Get
            Return mstr_SelvaTixApplicationFileName
        End Get

    End Property

    Public ReadOnly Property SelvaTixInstallerFileName() As String
        Get
            Return mstr_SelvaTixInstallerFileName
        End Get

    End Property

    Public ReadOnly Property CurrentlyRunningVersion() As VersionEnum
        Get
            Return mobj_CurrentlyRunningVersion
        End Get
    End Property

    ''' <summary>
    ''' ApplicationRequiresUpdate reads the file version from this path, which is built from the
    ''' application folder and the fixed executable name.
    ''' </summary>
    Public ReadOnly Property CurrentlyRunningFilePath() As String
        Get
            Dim strPath As String = ""

            strPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName & "\" & Me.SelvaTixApplicationFileName

            Return strPath

        End Get
    End Property

    ''' <summary>
    ''' Compares the FileVersion of the executable at CurrentlyRunningFilePath with the newest
    ''' version the service reports for the same channel. Returns True only when
    ''' IsServerVersionNewer finds the server ahead. Service or file errors are rethrown to the
    ''' caller.
    ''' </summary>
    Public ReadOnly Property ApplicationRequiresUpdate() As Boolean
        Get
            Dim bol_Result As Boolean = False

            Try
                'lets get the latest version
                Dim WCInternalService As WCInternalService = WC_ApplicationManager.ApplicationInstance.WCInternalService
                Dim strClientVersion As String = FileVersionInfo.GetVersionInfo(Me.CurrentlyRunningFilePath).FileVersion
                Dim strServerVersion As String = ""

                Select Case mobj_CurrentlyRunningVersion
                    Case VersionEnum.Alpha
                        strServerVersion = WCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", SyvaTixWPFVersion.Alpha)
                    Case VersionEnum.Beta
                        strServerVersion = WCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", SyvaTixWPFVersion.Beta)
                    Case VersionEnum.Release
                        strServerVersion = WCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", SyvaTixWPFVersion.Release)
                End Select

                'oki. now lets compare the version numbers
                If Me.IsServerVersionNewer(strClientVersion, strServerVersion) Then
                    bol_Result = True
                End If

            Catch ex As Exception
                Throw ex
            End Try

            Return bol_Result

        End Get
    End Property

    ''' <summary>
    ''' Compares dot-separated parts numerically from left to right and stops at the first part that
    ''' differs. Example: client 2.3.10 against server 2.4.0 is equal at the first part, then 4 &gt;
    ''' 3 gives True. Client 2.4.1 against 2.4.0 gives False at the third part, and identical
    ''' strings pass every part and return False.
    ''' </summary>
    Private Function IsServerVersionNewer(strClientVersion As String, strServerVersion As String) As Boolean
        Dim bol_Result As Boolean = False

        Try
            Dim i As Integer = 0

            Dim arr_Version() As String = strClientVersion.Split(".")
            Dim arr_VersionServer() As String = strServerVersion.Split(".")

            ' The loop runs over the client's part count, and CInt throws on any part that is not
            ' numeric.
            For i = 0 To arr_Version.Length - 1
                'if we find a part that is greater than the client's version
                'then stop checking we dont need to go any futher

                If CInt(arr_VersionServer(i)) > CInt(arr_Version(i)) Then
                    bol_Result = True
                    Exit For
                ElseIf CInt(arr_VersionServer(i)) < CInt(arr_Version(i)) Then
                    bol_Result = False
                    Exit For
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Result

    End Function

    ''' <summary>
    ''' Builds the installer address from the shared HTTP folder plus a channel folder. For example,
    ''' Beta gives the shared folder path followed by /beta/setup.exe.
    ''' </summary>
    Public ReadOnly Property GetSelvaTixInstallerURL() As String
        Get
            Dim strPath As String = ""

            Select Case mobj_CurrentlyRunningVersion
                Case VersionEnum.Alpha
                    strPath = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath & "/alpha/" & mstr_SelvaTixInstallerFileName
                Case VersionEnum.Beta
                    strPath = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath & "/beta/" & mstr_SelvaTixInstallerFileName
                Case VersionEnum.Release
                    strPath = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath & "/release/" & mstr_SelvaTixInstallerFileName
            End Select

            Return strPath

        End Get
    End Property

    Public Sub DownloadAndRunSyvaTixUpdateInstaller()
        Dim strDownloadURL As String = Me.GetSelvaTixInstallerURL

        Dim InstallerFilePath As String = IO.Path.GetTempPath & "\" & Me.mstr_SelvaTixApplicationFileName

        ' The command receives the channel-specific URL from GetSelvaTixInstallerURL together with
        ' the dialog title, prompt, button and progress texts.
        WC_WPFCommands.Dialogs_DownloadInstallerFileFromURLLaunchInQuietModeAfterDownloadWaitForExitAndCloseApplicationWhenComplete(strDownloadURL, "BelbeNix Connect Update", "BelbeNix Connect requires an update.  This update may take a while.  Would you like to run this update now?", "Update", "Running the update...")

    End Sub

End Class
