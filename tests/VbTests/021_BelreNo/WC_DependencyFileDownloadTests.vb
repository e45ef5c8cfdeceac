Imports System.IO
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' The login's version step (WC_DependencyFileDownload.UpdateBelbenixStartFileIfNecessary) against the internal web
    ''' service stand-in: it asks the service for the version of the start program in the shared folder's Client folder
    ''' and downloads that file over the one beside the running program when the versions differ.
    ''' </summary>
    Public Class WC_DependencyFileDownloadTests
        Implements IDisposable

        Private ReadOnly mobj_Service As New WCInternalServiceStandIn()
        ' Where the step keeps the start program: beside the running program (under Mono, beside mono itself).
        Private ReadOnly mstr_LocalFile As String = Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName) & "\Belbenix_Start.exe"
        Private ReadOnly mstr_ServerFile As String = Path.Combine(mobj_Service.Folder, "client", "Belbenix_Start.exe")

        Public Sub New()
            WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath = mobj_Service.BaseUrl & "/shared"
            ' The server holds a newer build (a file with a higher file version than the local one below).
            File.Copy(GetType(Newtonsoft.Json.JsonConvert).Assembly.Location, mstr_ServerFile)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If File.Exists(mstr_LocalFile) Then File.Delete(mstr_LocalFile)
            mobj_Service.Dispose()
        End Sub

        <Fact>
        Public Sub A_newer_start_program_on_the_server_is_downloaded_and_a_current_one_is_kept()
            File.Copy(GetType(Assert).Assembly.Location, mstr_LocalFile, True)

            Call New WC_DependencyFileDownload().UpdateBelbenixStartFileIfNecessary()
            Assert.Equal(File.ReadAllBytes(mstr_ServerFile), File.ReadAllBytes(mstr_LocalFile))

            ' Now the local copy is the server's version: it stays as it is.
            Dim dteWritten As New Date(2020, 1, 1)
            File.SetLastWriteTime(mstr_LocalFile, dteWritten)
            Call New WC_DependencyFileDownload().UpdateBelbenixStartFileIfNecessary()
            Assert.Equal(dteWritten, File.GetLastWriteTime(mstr_LocalFile))
        End Sub
    End Class

End Namespace
