' Exercises CheckForFileAndDownloadIfNeeded, which decides whether to copy the server file over
' the local one. It decides from whether the local file exists, the local file's version, the
' version the caller expects and a force flag. The constructor gives each test its own temp
' folder, holding a text server file and a versioned DLL as the local file, and Dispose deletes
' that folder. LocalWasReplaced detects a download because only the server file holds the text
' "server copy".
Imports System.IO
Imports Xunit
Imports BelviLin

''' <summary>
''' The launcher's decision whether a dependency file is fetched from the server again
''' (WC_DependencyFileDownload.CheckForFileAndDownloadIfNeeded). The "server" is a local file:// URL.
''' </summary>
Public Class WC_DependencyFileDownloadTests
    Implements IDisposable

    ''' <summary>
    ''' A new GUID for each instance keeps tests from sharing files, since xUnit builds a new
    ''' instance for each fact.
    ''' </summary>
    Private ReadOnly mstr_Folder As String = Path.Combine(Path.GetTempPath(), "BelviLinTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly mstr_ServerFile As String
    Private ReadOnly mstr_LocalFile As String
    Private ReadOnly mstr_LocalVersion As String

    Public Sub New()
        Directory.CreateDirectory(mstr_Folder)
        mstr_ServerFile = Path.Combine(mstr_Folder, "server.bin")
        File.WriteAllText(mstr_ServerFile, "server copy")
        ' A local file with a file version: a copy of the xunit assert library.
        mstr_LocalFile = Path.Combine(mstr_Folder, "local.dll")
        ' The assertion library's assembly is copied because it carries a file version resource,
        ' which a plain text file lacks.
        File.Copy(GetType(Assert).Assembly.Location, mstr_LocalFile)
        mstr_LocalVersion = FileVersionInfo.GetVersionInfo(mstr_LocalFile).FileVersion
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(mstr_Folder, True)
    End Sub

    Private ReadOnly Property ServerURL As String
        Get
            Return New Uri(mstr_ServerFile).AbsoluteUri
        End Get
    End Property

    Private Function LocalWasReplaced() As Boolean
        Return File.ReadAllText(mstr_LocalFile) = "server copy"
    End Function

    Private Function NewerThanLocal() As String
        Dim parts() As String = mstr_LocalVersion.Split("."c)
        parts(0) = (CInt(parts(0)) + 1).ToString()
        Return String.Join(".", parts)
    End Function

    <Fact>
    Public Sub NewerServerVersion_DownloadsOverTheLocalFile()
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.SpecifedVersion, NewerThanLocal(), False)

        Assert.True(result)
        Assert.True(LocalWasReplaced())
    End Sub

    <Fact>
    Public Sub SameServerVersion_KeepsTheLocalFile()
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.SpecifedVersion, mstr_LocalVersion, False)

        Assert.False(result)
        Assert.False(LocalWasReplaced())
    End Sub

    <Fact>
    Public Sub OlderServerVersion_KeepsTheLocalFile()
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.SpecifedVersion, "0.0.0.0", False)

        Assert.False(result)
        Assert.False(LocalWasReplaced())
    End Sub

    <Fact>
    Public Sub ServerVersionNoMatterWhat_DownloadsEvenWhenTheVersionIsTheSame()
        ' The last argument forces the download even though the two versions match.
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.SpecifedVersion, mstr_LocalVersion, True)

        Assert.True(result)
        Assert.True(LocalWasReplaced())
    End Sub

    <Fact>
    Public Sub AnyVersion_KeepsAnExistingFile()
        ' AnyVersion ignores the expected version once the local file exists.
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.AnyVersion, NewerThanLocal(), False)

        Assert.False(result)
        Assert.False(LocalWasReplaced())
    End Sub

    <Fact>
    Public Sub MissingLocalFile_IsDownloaded()
        Dim strMissing As String = Path.Combine(mstr_Folder, "missing.dll")

        ' With no local file there is nothing to compare, so the empty version string does not
        ' stop the download.
        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, strMissing, WC_DependencyFileDownload.EnumFileVersion.AnyVersion, "", False)

        Assert.True(result)
        Assert.Equal("server copy", File.ReadAllText(strMissing))
    End Sub

    <Fact>
    Public Sub UnreachableServer_ReportsNoDownload()
        ' Deleting the server file makes the URL fail; the call then reports False rather than
        ' throwing.
        File.Delete(mstr_ServerFile)

        Dim result = New WC_DependencyFileDownload().CheckForFileAndDownloadIfNeeded(ServerURL, mstr_LocalFile, WC_DependencyFileDownload.EnumFileVersion.SpecifedVersion, NewerThanLocal(), False)

        Assert.False(result)
    End Sub

End Class
