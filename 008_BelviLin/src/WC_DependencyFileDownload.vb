Imports System.Net
Imports System.IO
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Public Class WC_DependencyFileDownload
    Private mstr_StartUpPath As String = Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
    Private mstr_WebServiceFullURL As String = ""
    Enum EnumFileVersion As Integer
        AnyVersion
        SpecifedVersion
    End Enum

    Enum VersionEnum As Integer
        Release
        Beta
        Alpha
    End Enum

    Private mobj_Version As VersionEnum

    Property Version() As VersionEnum
        Get
            Return mobj_Version
        End Get
        Set(ByVal value As VersionEnum)
            mobj_Version = value
        End Set
    End Property


    Public Sub GetXceedZipFilesIfNeeded(ByVal strWebServiceFullUrl As String)
        Dim objWSLicense As ws_WCInternalService.WCInternalService
        objWSLicense = New ws_WCInternalService.WCInternalService
        objWSLicense.Url = strWebServiceFullUrl
        mstr_WebServiceFullURL = strWebServiceFullUrl

        'Added to force TLS 1.2
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Dim strURL As String = objWSLicense.GetSelvaTixDownloadZipURL_SpecifyVersion("evrator_request", ws_WCInternalService.SyvaTixWPFVersion.Release)
        Dim inExtractFromLocation As Integer
        inExtractFromLocation = strURL.ToLower.Trim.IndexOf("wc_shared")
        strURL = Left(strURL, inExtractFromLocation) & "wc_shared/client"


        CheckForFileAndDownloadIfNeeded(strURL & "/Xceed.Compression.dll", mstr_StartUpPath & "\Xceed.Compression.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("Xceed.Compression.dll"), True)
        CheckForFileAndDownloadIfNeeded(strURL & "/Xceed.FileSystem.dll", mstr_StartUpPath & "\Xceed.FileSystem.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("Xceed.FileSystem.dll"), True)
        CheckForFileAndDownloadIfNeeded(strURL & "/Xceed.Zip.dll", mstr_StartUpPath & "\Xceed.Zip.dll", EnumFileVersion.SpecifedVersion, GetFileVersion("Xceed.Zip.dll"), True)
    End Sub

    Private Sub ExtractCompressedEXE(ByVal strLocalCompressedFile As String)
        Try
            ' declare the Xceed Zip for Microsoft .NET license key.
            Xceed.Zip.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"

            ' create the ZipArchive
            Dim zipArchive As New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(strLocalCompressedFile))
            ' extract all the files from the archive
            zipArchive.CopyFilesTo(
                New Xceed.FileSystem.DiskFolder(mstr_StartUpPath), True, True)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Function CheckForFileAndDownloadIfNeeded(ByVal ServerFileURL As String, ByVal LocalFile As String, ByVal FileVersion As EnumFileVersion, ByVal FileVersionNumber As String, ByVal GetServerVersionNoMatterWhat As Boolean) As Boolean
        Dim bRet As Boolean = False
        Try
            Dim fiFile As New FileInfo(LocalFile)
            If fiFile.Exists = True Then
                If FileVersion = EnumFileVersion.SpecifedVersion Then
                    Dim LocalFileVersion As String = FileVersionInfo.GetVersionInfo(fiFile.FullName).FileVersion.ToString
                    If LocalFileVersion = "" Then
                        'Unable to determine file version that is on the local file, attempt to download from the server
                    ElseIf GetServerVersionNoMatterWhat = True Then
                        'Performence download no matter what local version is installed of this DLL.
                    Else
                        'Determine if the version you are working with on the server is newer then what is on the local file
                        'if it is then download over it.
                        If IsServerWCNewer(LocalFileVersion, FileVersionNumber) = True Then
                            'Server one is newer version, download over the file.
                        Else
                            Return bRet
                        End If
                    End If

                Else
                    'No do not check version only if the file exists then we do not need to download it!
                    Return bRet
                End If
            End If


            Dim objDownloader As New Net.WebClient
            objDownloader.DownloadFile(ServerFileURL, LocalFile)

            bRet = True
            Return bRet


        Catch ex As Exception
            'No assembly exists.
            Return False
        End Try
    End Function

    Private Function IsServerWCNewer(ByVal strClientVersion As String, ByVal strServerVersion As String) As Boolean
        IsServerWCNewer = Nothing
        Try


            Dim i As Integer = 0
            Dim LocalVersion() As String = strClientVersion.Split(".")
            Dim ServerVersion() As String = strServerVersion.Split(".")
            'Loops through the version numbers, and if at any time the client is less it breaks out and says you need a newer version!
            For i = 0 To LocalVersion.Length - 1
                If CInt(ServerVersion(i)) > CInt(LocalVersion(i)) Then
                    IsServerWCNewer = True
                    Exit For
                ElseIf CInt(ServerVersion(i)) < CInt(LocalVersion(i)) Then
                    IsServerWCNewer = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function GetFileVersion(ByVal File As String) As String
        'Added to force TLS 1.2
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12


        Dim objWSFileCheck As ws_WCInternalService.WCInternalService
        objWSFileCheck = WC_ApplicationManager.ApplicationInstance.WCInternalService
        If mstr_WebServiceFullURL <> "" Then objWSFileCheck.Url = mstr_WebServiceFullURL
        Try
            'Added to force TLS 1.2
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Return objWSFileCheck.GetFileVersion("evrator_request", File)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

End Class
