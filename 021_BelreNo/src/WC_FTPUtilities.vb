' Wraps FtpWebRequest to list, download, upload and delete files and to create and remove
' directories on one FTP server. The host, port, credentials, passive mode and SSL setting are
' held in properties. Each operation first calls InitializeFTPRequest, which builds a fresh
' request for the root plus a relative path and stores it in the shared FTPWebRequest property;
' the operation then sets the method and sends it. Because that property is replaced on every
' call, calls on one instance must not overlap. ServerSupportsExplicitPassiveFTPS reuses the
' listing to probe for SSL support.
Imports WelviNo
Imports System.Net

Public Class WC_FTPUtilities

    ''' <summary>
    ''' Takes host and credentials from the application settings. Port stays 0, so FTPRoot adds no
    ''' port.
    ''' </summary>
    Public Sub New()

        Host = WC_ApplicationManager.ApplicationInstance.FTPRoot
        UserName = WC_ApplicationManager.ApplicationInstance.FTPUsername
        Password = WC_ApplicationManager.ApplicationInstance.FTPPassword
    End Sub

    ''' <summary>
    ''' UserName and Password stay blank here, so InitializeFTPRequest attaches no credentials.
    ''' </summary>
    Public Sub New(ByVal Host As String)
        Me.Host = Host
    End Sub

    Public Sub New(ByVal Host As String, ByVal Username As String, ByVal Password As String)
        Me.Host = Host
        Me.UserName = Username
        Me.Password = Password
    End Sub

    ''' <summary>
    ''' The shorter constructors leave UsePassive at True and EnableSSL at False; only this one sets
    ''' both.
    ''' </summary>
    Public Sub New(ByVal Host As String, ByVal Username As String, ByVal Password As String, ByVal UsePassive As Boolean, ByVal EnableSSL As Boolean)
        Me.Host = Host
        Me.UserName = Username
        Me.Password = Password
        Me.UsePassive = UsePassive
        Me.EnableSSL = EnableSSL
    End Sub

    ''' <summary>
    ''' Joins FTPRoot and Directory with one slash: "out" and "/out" both give root/out. A blank or
    ''' whitespace-only Directory targets the root itself.
    ''' </summary>
    Public Sub InitializeFTPRequest(ByVal Directory As String)
        Dim FTPTarget As String = Me.FTPRoot
        Dim FinalDirectory As String = ""
        If Directory.Trim <> "" Then
            If Directory.StartsWith("/") Then
                FinalDirectory = FTPTarget & Directory
            Else
                FinalDirectory = FTPTarget & "/" & Directory
            End If
        Else
            FinalDirectory = FTPTarget
        End If

        Dim uri As New Uri(FinalDirectory)
        FTPWebRequest = CType(System.Net.WebRequest.Create(uri), System.Net.FtpWebRequest)

        ' Credentials are attached only when both name and password are non-blank; otherwise the
        ' request's default login applies.
        If UserName.Trim <> "" And Password.Trim <> "" Then
            FTPWebRequest.Credentials = New System.Net.NetworkCredential(UserName, Password)
        End If

        FTPWebRequest.EnableSsl = EnableSSL
        ' KeepAlive False closes the control connection after each request, so every operation
        ' logs in anew.
        FTPWebRequest.KeepAlive = False
        FTPWebRequest.UsePassive = UsePassive
        ' =========================================================
        ' Certificates are checked for encrypted (explicit) passive connections.
        System.Net.ServicePointManager.Expect100Continue = False
        ' ServicePointManager settings are process-wide. The 2000 ms idle limit and the
        ' certificate callback therefore also govern other web requests made by the same
        ' application.
        System.Net.ServicePointManager.MaxServicePointIdleTime = 2000 '2 secs
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf AcceptAllCertifications)

    End Sub

    Public Sub InitializeFTPRequest()
        InitializeFTPRequest("")
    End Sub

    Public Function AcceptAllCertifications(ByVal sender As Object, ByVal certification As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        ' Accepts a server certificate only when validation reported no policy errors; a name
        ' mismatch or chain problem makes the SSL handshake fail.
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    Public Function GetFileListForDirectory(ByVal Directory As String) As List(Of WC_FTPItem)
        Dim ReturnItems As New List(Of WC_FTPItem)

        Me.InitializeFTPRequest(Directory)
        ' ListDirectory returns bare names, one per line, which are read in text mode because
        ' UseBinary is False.
        FTPWebRequest.Method = WebRequestMethods.Ftp.ListDirectory
        FTPWebRequest.UseBinary = False
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim responseStream As IO.Stream = Nothing
        Dim reader As IO.StreamReader = Nothing

        Try
            response = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)
            responseStream = response.GetResponseStream
            reader = New IO.StreamReader(responseStream)
            Dim ItemName As String = reader.ReadLine
            While ItemName IsNot Nothing
                Dim Item As New WC_FTPItem()
                Item.ItemName = ItemName
                ' Entries are classed by name alone. One with an extension, such as report.csv,
                ' counts as a file; one without, such as logs, counts as a directory.
                If IO.Path.HasExtension(ItemName) Then
                    Item.IsDirectory = False
                Else
                    Item.IsDirectory = True
                End If
                ReturnItems.Add(Item)
                ItemName = reader.ReadLine
            End While

        Catch ex As System.Exception
            Throw ex
        Finally
            ' Closing in reverse order of opening releases the connection even when reading fails
            ' partway.
            If reader IsNot Nothing Then reader.Close()
            If responseStream IsNot Nothing Then responseStream.Close()
            If response IsNot Nothing Then response.Close()
        End Try

        Return ReturnItems

    End Function

    Public Function GetFileListForDirectoryAsDataTable(ByVal Directory As String) As DataTable
        Dim Results As New DataTable()
        Dim NameColumn As New DataColumn("ItemName", GetType(String))
        Dim IsDirectoryColumn As New DataColumn("IsDirectory", GetType(Boolean))
        Results.Columns.Add(NameColumn)
        Results.Columns.Add(IsDirectoryColumn)
        ' Copies the listing into a two-column table, one row per entry, in the order the server
        ' sent them.
        For Each CurrentItem As WC_FTPItem In GetFileListForDirectory(Directory)
            Dim NewRow As DataRow = Results.NewRow
            NewRow("ItemName") = CurrentItem.ItemName
            NewRow("IsDirectory") = CurrentItem.IsDirectory
            Results.Rows.Add(NewRow)
        Next

        Return Results
    End Function

    Public Sub DownloadFileFromServer(ByVal Directory As String, ByVal RemoteFileName As String, ByVal LocalFileName As String)
        ' Directory and file name are joined with a slash. A blank Directory gives /name, which
        ' InitializeFTPRequest appends to the root unchanged.
        Dim FileLocation As String = Directory & "/" & RemoteFileName
        Me.InitializeFTPRequest(FileLocation)
        FTPWebRequest.Method = WebRequestMethods.Ftp.DownloadFile
        FTPWebRequest.UseBinary = True

        Dim response As System.Net.FtpWebResponse = Nothing
        Dim responseStream As IO.Stream = Nothing
        Dim reader As IO.StreamReader = Nothing
        Dim LocalFileWriter As IO.FileStream = Nothing

        Try
            response = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)
            responseStream = response.GetResponseStream()
            reader = New IO.StreamReader(responseStream)

            ' FileMode.Create overwrites any existing local file. Bytes are copied from the
            ' response stream in chunks until Read returns 0.
            LocalFileWriter = New IO.FileStream(LocalFileName, IO.FileMode.Create)
            Dim bufferSize As Integer = 4096
            Dim bytesRead As Integer = 0
            Dim buffer(bufferSize) As Byte
            'read the bytes and write them out
            bytesRead = responseStream.Read(buffer, 0, bufferSize)
            While (bytesRead > 0)
                LocalFileWriter.Write(buffer, 0, bytesRead)
                bytesRead = responseStream.Read(buffer, 0, bufferSize)
            End While

        Catch ex As System.Exception
            Throw ex
        Finally
            If LocalFileWriter IsNot Nothing Then LocalFileWriter.Close()
            If reader IsNot Nothing Then reader.Close()
            If responseStream IsNot Nothing Then responseStream.Close()
            If response IsNot Nothing Then response.Close()
        End Try
    End Sub


    Public Sub UploadFileToServer(ByVal Directory As String, ByVal LocalFileFullPath As String)
        ' The remote name is the part after the last backslash, so C:\data\in.txt is sent to
        ' Directory/in.txt.
        Dim SplitFullPath() As String = LocalFileFullPath.Split("\"c)
        Dim LocalFileName As String = SplitFullPath(SplitFullPath.Length - 1)
        Dim FileLocation As String = Directory & "/" & LocalFileName
        Me.InitializeFTPRequest(FileLocation)
        FTPWebRequest.Method = WebRequestMethods.Ftp.UploadFile
        FTPWebRequest.UseBinary = True

        Dim response As System.Net.FtpWebResponse = Nothing
        Dim responseStream As IO.Stream = Nothing
        Dim LocalFileReader As IO.FileStream = Nothing

        Try
            responseStream = FTPWebRequest.GetRequestStream()

            ' FileMode.Open requires the local file to exist already.
            LocalFileReader = New IO.FileStream(LocalFileFullPath, IO.FileMode.Open)
            Dim bufferSize As Integer = 4096
            Dim bytesRead As Integer = 0
            Dim buffer(bufferSize) As Byte
            'read the bytes and write them out
            bytesRead = LocalFileReader.Read(buffer, 0, bufferSize)
            While (bytesRead > 0)
                responseStream.Write(buffer, 0, bytesRead)
                bytesRead = LocalFileReader.Read(buffer, 0, bufferSize)
            End While
            ' The file is sent once the request stream is closed; the response then tells how the upload went.
            responseStream.Close()
            ' Clearing the variable keeps Finally from closing the same stream a second time.
            responseStream = Nothing
            response = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)

        Catch wex As WebException
            ' The exception is rethrown when it carries no response, or carries an FTP response
            ' whose status text does not contain "ok" in any letter case. Any other response is
            ' swallowed and the upload returns normally.
            If wex.Response IsNot Nothing Then
                If TypeOf wex.Response Is System.Net.FtpWebResponse Then
                    Dim FtpResponse As System.Net.FtpWebResponse = CType(wex.Response, System.Net.FtpWebResponse)
                    If FtpResponse.StatusDescription.ToString.ToLower.Trim.Contains("ok") = False Then
                        'We have an ftp web response but it's got an error message, so throw it
                        Throw wex
                    End If
                End If
            Else
                'Something else is going on, throw it.
                Throw wex
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If LocalFileReader IsNot Nothing Then LocalFileReader.Close()
            If responseStream IsNot Nothing Then responseStream.Close()
            If response IsNot Nothing Then response.Close()
        End Try

    End Sub

    Public Sub DeleteFileFromServer(ByVal Directory As String, ByVal RemoteFileName As String)
        Dim FileLocation As String = Directory & "/" & RemoteFileName
        Me.InitializeFTPRequest(FileLocation)
        FTPWebRequest.Method = WebRequestMethods.Ftp.DeleteFile

        Try
            ' GetResponse is what sends the delete; a refusal from the server surfaces as an
            ' exception here.
            Dim response As System.Net.FtpWebResponse = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)
            response.Close()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub RemoveDirectoryFromServer(ByVal Directory As String)
        Me.InitializeFTPRequest(Directory)
        ' Children are removed first, recursing into entries classed as directories, so the
        ' directory is empty before its own removal is requested.
        Dim FileList As List(Of WC_FTPItem) = Me.GetFileListForDirectory(Directory)
        For Each CurrentItem As WC_FTPItem In FileList
            If CurrentItem.IsDirectory = False Then
                'We have a file and need to delete it
                Me.DeleteFileFromServer(Directory, CurrentItem.ItemName)
            Else
                'We have a directory so recurse into it to delete files
                Me.RemoveDirectoryFromServer(Directory & "/" & CurrentItem.ItemName)
            End If
        Next
        FTPWebRequest.Method = WebRequestMethods.Ftp.RemoveDirectory
        Try
            Dim response As System.Net.FtpWebResponse = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)
            response.Close()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Sub CreateDirectoryOnServer(ByVal Directory As String)
        Me.InitializeFTPRequest(Directory)
        FTPWebRequest.Method = WebRequestMethods.Ftp.MakeDirectory
        Try
            ' GetResponse sends the request; the response is closed at once because only success
            ' or an exception matters.
            Dim response As System.Net.FtpWebResponse = CType(FTPWebRequest.GetResponse, System.Net.FtpWebResponse)
            response.Close()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Public Function ServerSupportsExplicitPassiveFTPS() As Boolean
        Dim ReturnValue As Boolean = False
        ' The original SSL setting is saved and restored in Finally, so the probe leaves the
        ' instance as it found it.
        Dim OrgEnableSSLValue As Boolean = Me.EnableSSL

        Try
            Me.EnableSSL = True
            ' Lists the root with SSL forced on. Any exception yields False, so a wrong password
            ' or an unreachable host also reports no support.
            Me.GetFileListForDirectory("")
            ReturnValue = True
        Catch ex As Exception

        Finally
            Me.EnableSSL = OrgEnableSSLValue
        End Try

        Return ReturnValue
    End Function


#Region "Properties"

    ''' <summary>
    ''' Holds the most recent request built by InitializeFTPRequest; each operation overwrites it.
    ''' </summary>
    Private mobj_FtpWebRequest As System.Net.FtpWebRequest
    Public Property FTPWebRequest As System.Net.FtpWebRequest
        Get
            Return mobj_FtpWebRequest
        End Get
        Set(ByVal value As System.Net.FtpWebRequest)
            mobj_FtpWebRequest = value
        End Set
    End Property

    Private mstr_FTPRoot As String = ""
    Private mstr_Host As String = ""
    Public Property Host As String
        Get
            Return mstr_Host
        End Get
        Set(ByVal value As String)
            mstr_Host = value
        End Set
    End Property

    Private mint_Port As Integer = 0
    Public Property Port As Integer
        Get
            Return mint_Port
        End Get
        Set(ByVal value As Integer)
            mint_Port = value
        End Set
    End Property

    Public ReadOnly Property FTPRoot() As String
        Get
            Dim FtpSiteTarget As String = Me.Host
            If Me.Host.ToLower().Trim.StartsWith("ftp://") = False Then
                FtpSiteTarget = "ftp://" & FtpSiteTarget
            End If
            If Port > 0 Then
                FtpSiteTarget &= ":" & Port.ToString()
            End If
            Return FtpSiteTarget
        End Get
    End Property

    Private mbol_EnableSSL As Boolean = False
    Public Property EnableSSL As Boolean
        Get
            Return mbol_EnableSSL
        End Get
        Set(ByVal value As Boolean)
            mbol_EnableSSL = value
        End Set
    End Property

    ''' <summary>
    ''' Passive mode is on unless a caller turns it off.
    ''' </summary>
    Private mbol_UsePassive As Boolean = True
    Public Property UsePassive As Boolean
        Get
            Return mbol_UsePassive
        End Get
        Set(ByVal value As Boolean)
            mbol_UsePassive = value
        End Set
    End Property

    Private mstr_UserName As String = ""
    Public Property UserName As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal value As String)
            mstr_UserName = value
        End Set
    End Property

    Private mstr_Password As String = ""
    Public Property Password As String
        Get
            Return mstr_Password
        End Get
        Set(ByVal value As String)
            mstr_Password = value
        End Set
    End Property

#End Region

End Class
