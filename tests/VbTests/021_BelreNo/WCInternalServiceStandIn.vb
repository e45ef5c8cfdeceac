' Starts WCInternalService.exe under mono on a free loopback port, serving a new temporary folder,
' and points the application's web service URLs at it. The constructor finds the repository root,
' picks the newest build of the executable and waits for the process to print ready. Only then
' does it set SSL_HTTPS_URL and call SetWebServiceURLs. Dispose kills the process if it is still
' running, waits for it to exit and deletes the folder.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports BelreNo

''' <summary>
''' Starts the internal web service stand-in (stubs/WCInternalService, run with mono) on a free port, serving a
''' folder, and points the program's service client at it the program's way: the SSL_HTTPS_URL setting, then
''' WC_WebserviceLocator.SetWebServiceURLs.
''' </summary>
Public Class WCInternalServiceStandIn
    Implements IDisposable

    Private ReadOnly mobj_Process As Process
    Public ReadOnly BaseUrl As String
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "WCInternalService_" & Guid.NewGuid().ToString("N"))

    Public Sub New(Optional settingsFile As String = Nothing, Optional environmentConfigFile As String = Nothing)
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs from the test binaries to the folder that holds Association.slnx.
        Do Until File.Exists(Path.Combine(root, "Association.slnx"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        ' When several builds of the executable exist, the most recently written one is used.
        Dim exe As String = (From f In Directory.GetFiles(Path.Combine(root, "stubs", "WCInternalService", "bin"), "WCInternalService.exe", SearchOption.AllDirectories)
                             Order By File.GetLastWriteTimeUtc(f) Descending).First()
        Directory.CreateDirectory(Path.Combine(Folder, "client"))
        ' Port 0 makes the system choose a free port. The listener is stopped straight away so the
        ' child process can bind that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & Folder & """" & If(settingsFile Is Nothing, "", " """ & settingsFile & """"))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        If environmentConfigFile IsNot Nothing Then info.EnvironmentVariables("WC_ENVIRONMENT_CONFIG") = environmentConfigFile
        mobj_Process = Process.Start(info)
        ' Blocks until the process writes its first line; anything other than ready means it did
        ' not start.
        Dim line As String = mobj_Process.StandardOutput.ReadLine()
        If line <> "ready" Then Throw New Exception("The internal web service stand-in did not start: " & line)
        BaseUrl = "http://127.0.0.1:" & port
        ' Set before the locator call that follows, which builds the service addresses from this
        ' setting.
        WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL = BaseUrl
        Call New WC_WebserviceLocator().SetWebServiceURLs()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mobj_Process.HasExited Then mobj_Process.Kill()
        ' Waits up to five seconds so the process is gone before its folder is deleted.
        mobj_Process.WaitForExit(5000)
        Directory.Delete(Folder, True)
    End Sub
End Class
