Imports System.IO
Imports TeltaTia.Update

''' <summary>
''' The running program's own update (MainWindow's hourly check): when the server's version of the
''' channel that Version.txt names (release, beta or alpha) differs from this program's file
''' version, the channel's files are downloaded into a temporary folder; ProcessUpdate then fetches
''' the updater into the program's folder and starts it on that folder. The updater (which shows
''' CymeRix's ucFileDownload) closes this program, copies the files over it and offers a restart.
''' </summary>
Public Class WC_UpdatePrep

    Private Const UpdaterFileName As String = "SelvaTixUpdater.exe"

    Private ReadOnly _client As New SyvaLio.Update.ApplicationFileUpdateClient()
    Private ReadOnly _applicationFolder As String = Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName)

    ''' <summary>
    ''' Where the channel's files are downloaded before the updater copies them.
    ''' </summary>
    Public ReadOnly Property UpdateFolder As String = Path.Combine(Path.GetTempPath(), "SelvaTixUpdate")

    ''' <summary>
    ''' The channel that Version.txt beside the program names, as the login reads it.
    ''' </summary>
    Public Function GetChannel() As LoginWindowViewModel.VersionEnum
        Dim versionFile As String = Path.Combine(_applicationFolder, "Version.txt")
        If File.Exists(versionFile) Then
            Dim text As String = File.ReadAllText(versionFile).ToLower()
            If text.Contains("alpha") Then Return LoginWindowViewModel.VersionEnum.Alpha
            If text.Contains("beta") Then Return LoginWindowViewModel.VersionEnum.Beta
        End If
        Return LoginWindowViewModel.VersionEnum.Release
    End Function

    ''' <summary>
    ''' The channel's files when the server's version differs from this program's; else none.
    ''' </summary>
    Public Function GetPendingUpdateFiles() As List(Of WC_EvratorApplicationFileDto)
        Dim localVersion As String = FileVersionInfo.GetVersionInfo(Process.GetCurrentProcess.MainModule.FileName).FileVersion
        Dim serverVersion As String
        Dim files As List(Of WC_EvratorApplicationFileDto)
        Select Case GetChannel()
            Case LoginWindowViewModel.VersionEnum.Alpha
                serverVersion = _client.GetAlphaVersion()
                If IsSameVersion(localVersion, serverVersion) Then Return New List(Of WC_EvratorApplicationFileDto)
                files = _client.GetAlphaApplicationFiles()
            Case LoginWindowViewModel.VersionEnum.Beta
                serverVersion = _client.GetBetaVersion()
                If IsSameVersion(localVersion, serverVersion) Then Return New List(Of WC_EvratorApplicationFileDto)
                files = _client.GetBetaApplicationFiles()
            Case Else
                serverVersion = _client.GetReleaseVersion()
                If IsSameVersion(localVersion, serverVersion) Then Return New List(Of WC_EvratorApplicationFileDto)
                files = _client.GetReleaseApplicationFiles()
        End Select
        Return If(files, New List(Of WC_EvratorApplicationFileDto))
    End Function

    ''' <summary>
    ''' A server that names no version asks for no update.
    ''' </summary>
    Public Shared Function IsSameVersion(LocalVersion As String, ServerVersion As String) As Boolean
        If String.IsNullOrWhiteSpace(ServerVersion) Then Return True
        Return String.Equals(If(LocalVersion, "").Trim(), ServerVersion.Trim(), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Downloads the files into UpdateFolder, emptied first.
    ''' </summary>
    Public Sub DownloadFiles(Files As List(Of WC_EvratorApplicationFileDto))
        If Files Is Nothing OrElse Files.Count = 0 Then Exit Sub
        If Directory.Exists(UpdateFolder) Then Directory.Delete(UpdateFolder, True)
        Directory.CreateDirectory(UpdateFolder)
        Dim channel = GetChannel()
        For Each fileInfo In Files
            Dim localPath As String = Path.Combine(UpdateFolder, Path.GetFileName(fileInfo.FileName))
            Select Case channel
                Case LoginWindowViewModel.VersionEnum.Alpha
                    _client.DownloadAlphaApplicationFile(fileInfo.UrlRouteSafeFileName, localPath)
                Case LoginWindowViewModel.VersionEnum.Beta
                    _client.DownloadBetaApplicationFile(fileInfo.UrlRouteSafeFileName, localPath)
                Case Else
                    _client.DownloadReleaseApplicationFile(fileInfo.UrlRouteSafeFileName, localPath)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Fetches the channel's updater into the program's folder and starts it on UpdateFolder.
    ''' </summary>
    Public Sub ProcessUpdate(Files As List(Of WC_EvratorApplicationFileDto))
        If Files Is Nothing OrElse Files.Count = 0 Then Exit Sub
        Dim updaterPath As String = Path.Combine(_applicationFolder, UpdaterFileName)
        Select Case GetChannel()
            Case LoginWindowViewModel.VersionEnum.Alpha
                _client.DownloadAlphaUpdaterFile(updaterPath)
            Case LoginWindowViewModel.VersionEnum.Beta
                _client.DownloadBetaUpdaterFile(updaterPath)
            Case Else
                _client.DownloadReleaseUpdaterFile(updaterPath)
        End Select
        Process.Start(updaterPath, """" & UpdateFolder & """")
    End Sub

End Class
