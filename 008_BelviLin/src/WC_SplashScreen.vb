Imports System.IO
Imports System.Net

''' <summary>
''' The launcher's start-up work behind ucSplashScreen: where the web service is, whether the server
''' holds an installer for the chosen version, and (when it does not) bringing the version's folder
''' up to the server's SelvaTix.exe from its zip and starting it.
''' </summary>
Public Class WC_SplashScreen

    Public Enum VersionEnum
        Release
        Beta
        Alpha
    End Enum

    Public Property WebServiceFullUrl As String = ""
    Public Property ShowActivity As Boolean = False

    Private mstr_StartUpPath As String = Path.GetDirectoryName(Process.GetCurrentProcess.MainModule.FileName)

    ''' <summary>
    ''' The version's folder: the launcher's own for Release, its Beta or Alpha sub-folder else.
    ''' </summary>
    Public Shared Function GetVersionFolder(ByVal StartUpPath As String, ByVal Version As VersionEnum) As String
        Select Case Version
            Case VersionEnum.Beta
                Return StartUpPath & "\Beta"
            Case VersionEnum.Alpha
                Return StartUpPath & "\Alpha"
            Case Else
                Return StartUpPath
        End Select
    End Function

    Private Shared Function ToServiceVersion(ByVal Version As VersionEnum) As ws_WCInternalService.SyvaTixWPFVersion
        Select Case Version
            Case VersionEnum.Beta
                Return ws_WCInternalService.SyvaTixWPFVersion.Beta
            Case VersionEnum.Alpha
                Return ws_WCInternalService.SyvaTixWPFVersion.Alpha
            Case Else
                Return ws_WCInternalService.SyvaTixWPFVersion.Release
        End Select
    End Function

    ''' <summary>
    ''' Finds the web service (WC_ApplicationManager's locator) before the version checks.
    ''' </summary>
    Public Sub PreLoadSetup(ByVal Activity As WC_ActivityMonitor, ByVal Version As VersionEnum)
        Activity.AddActivity("Starting " & Version.ToString & " from " & mstr_StartUpPath)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Me.WebServiceFullUrl = WC_ApplicationManager.ApplicationInstance.WCInternalService().Url
        Activity.AddActivity("Web service " & Me.WebServiceFullUrl)
    End Sub

    ''' <summary>
    ''' True when the shared client folder on the server answers for the version's setup.exe.
    ''' </summary>
    Public Shared Function HasInstallerOnServer(ByVal Activity As WC_ActivityMonitor, ByVal Version As VersionEnum, ByVal StartUpPath As String) As Boolean
        Try
            Dim objConfig As New WC_Config(Activity, False, StartUpPath)
            Dim strURL As String = objConfig.GetSettingValue("Server1_SharedFolderHTTPPath", Activity) & "/client/" & Version.ToString.ToLower & "/setup.exe"
            Dim objRequest As HttpWebRequest = CType(WebRequest.Create(strURL), HttpWebRequest)
            objRequest.Method = "HEAD"
            Using objResponse As HttpWebResponse = CType(objRequest.GetResponse(), HttpWebResponse)
                Activity.AddActivity("Installer " & strURL & ": " & objResponse.StatusCode.ToString)
                Return objResponse.StatusCode = HttpStatusCode.OK
            End Using
        Catch ex As Exception
            Activity.AddActivity("No installer on the server: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs on the splash's background worker: when the version's SelvaTix.exe differs from the
    ''' server's, downloads the version's zip into its folder and extracts it there; then starts it.
    ''' </summary>
    Public Sub LoadSyvaTix(ByVal Activity As WC_ActivityMonitor, ByVal Version As VersionEnum)
        Try
            Dim strFolder As String = GetVersionFolder(mstr_StartUpPath, Version)
            Dim strEXE As String = strFolder & "\SelvaTix.exe"
            Dim objWCInternalService As New ws_WCInternalService.WCInternalService
            If Me.WebServiceFullUrl <> "" Then objWCInternalService.Url = Me.WebServiceFullUrl
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            Dim strLocalVersion As String = ""
            If File.Exists(strEXE) Then
                strLocalVersion = FileVersionInfo.GetVersionInfo(strEXE).FileVersion
            End If
            Dim strServerVersion As String = objWCInternalService.GetLatestSyvaTixWPFFileVersion_SpecifyVersion("evrator_request", ToServiceVersion(Version))
            Activity.AddActivity("Local version " & strLocalVersion & ", server version " & strServerVersion)

            If strLocalVersion Is Nothing OrElse strServerVersion Is Nothing OrElse strLocalVersion.Trim.ToLower <> strServerVersion.Trim.ToLower Then
                Dim strZipURL As String = objWCInternalService.GetSelvaTixDownloadZipURL_SpecifyVersion("evrator_request", ToServiceVersion(Version))
                Dim strZipFile As String = strFolder & "\selvatix.zip"
                Activity.AddActivity("Downloading " & strZipURL & " to " & strZipFile)
                Using objWebClient As New WebClient
                    objWebClient.DownloadFile(strZipURL, strZipFile)
                End Using
                Activity.AddActivity("Extracting " & strZipFile)
                Xceed.Zip.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"
                Dim objZip As New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(strZipFile))
                objZip.CopyFilesTo(New Xceed.FileSystem.DiskFolder(strFolder), True, True)
            End If

            Activity.AddActivity("Launching " & strEXE)
            Process.Start(strEXE)
        Catch ex As Exception
            Activity.AddActivity("Error " & ex.GetBaseException.ToString)
            Throw
        Finally
            If Me.ShowActivity Then
                System.Windows.Application.Current.Dispatcher.Invoke(Sub()
                                                                         Dim objWindow As New ActivityWindow
                                                                         objWindow.ucActivity1.DataContext = Activity
                                                                         objWindow.Show()
                                                                     End Sub)
            End If
        End Try
    End Sub

End Class
