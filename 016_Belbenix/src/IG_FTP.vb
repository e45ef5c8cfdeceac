Imports System.Data.SqlClient
Imports ASP.DataGridPagerStyle
Imports System.Collections
Imports System.IO
Imports System.Net
Imports System.Threading

Imports Xceed.Ftp
Imports Xceed.Ftp.CrlStorages

''' <summary>
''' FTP helper. Most operations go through WC_FTPUtilities, and failures are recorded in
''' ErrorMessage and HasFTPError, so callers must check HasFTPError after each call.
''' </summary>
Public Class IG_FTP

  Dim mstr_FTPHost As String = ""
  Dim mstr_FTPUsername As String = ""
  Dim mstr_FTPPassword As String = ""
  ''' <summary>
  ''' In this class it is read only by DownloadFileFromFullURL. The manager's SSL setting is made
  ''' separately, in New.
  ''' </summary>
  Dim mbol_FTPUseSSL As Boolean = False
  Dim mbol_UsePassive As Boolean = False
  Dim mbol_UseBinary As Boolean = True

  Dim mstr_ErrorMessage As String = ""
  Dim mbol_HasFTPError As Boolean = False
  ''' <summary>
  ''' One counter shared by all retrying operations. The first failure sets it to 1, and it
  ''' returns to 0 only when a failure occurs while it is 1.
  ''' </summary>
  Dim mint_SubRoutineTrys As Integer = 0

  ''' <summary>
  ''' Set by Login to the folder the server reports right after login.
  ''' </summary>
  Dim mstr_RootFolder As String = ""
  Dim mstr_CurrentDirectory As String = ""

  Private mobj_WC_FTPManager As BelreNo.WC_FTPUtilities

  Dim WithEvents mobj_FTPClient As New Xceed.Ftp.FtpClient

  Dim mbol_ExplicitlyLoggingOff As Boolean = False


  ''' <summary>
  ''' Sets the culture for the whole calling thread, the same as IG_Format does.
  ''' </summary>
  Public Sub New()
    Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    mobj_WC_FTPManager = New BelreNo.WC_FTPUtilities()

    'Default to use FTPS if the server supports it
    If mobj_WC_FTPManager.ServerSupportsExplicitPassiveFTPS() Then mobj_WC_FTPManager.EnableSSL = True
  End Sub


#Region "Public Tool Properties"

  Public Property FTPHost() As String
    Get

      Return (mstr_FTPHost)
    End Get
    Set(ByVal Value As String)

      mstr_FTPHost = Value

    End Set

  End Property

  Public Property FTPUsername() As String
    Get

      Return (mstr_FTPUsername)
    End Get
    Set(ByVal Value As String)

      mstr_FTPUsername = Value

    End Set

  End Property
  Public Property FTPPassword() As String
    Get

      Return (mstr_FTPPassword)
    End Get
    Set(ByVal Value As String)

      mstr_FTPPassword = Value

    End Set

  End Property

  Public Property UseSSL() As Boolean
    Get

      Return (mbol_FTPUseSSL)
    End Get
    Set(ByVal Value As Boolean)

      mbol_FTPUseSSL = Value

    End Set

  End Property
  Public Property UseBinary() As Boolean
    Get

      Return (mbol_UseBinary)
    End Get
    Set(ByVal Value As Boolean)

      mbol_UseBinary = Value

    End Set

  End Property

  Public Property UsePassive() As Boolean
    Get

      Return (mbol_UsePassive)
    End Get
    Set(ByVal Value As Boolean)

      mbol_UsePassive = Value

    End Set

  End Property


  ''' <summary>
  ''' Only GetFileList and UploadFile clear errors first. For the other operations, a message from
  ''' an earlier call can still be present after a successful call.
  ''' </summary>
  Public ReadOnly Property ErrorMessage() As String
    Get

      Return (mstr_ErrorMessage)
    End Get
  End Property
  Public ReadOnly Property HasFTPError() As Boolean
    Get

      Return (mbol_HasFTPError)
    End Get
  End Property

  Public ReadOnly Property IsConnected() As Boolean
    Get

      Return (Me.mobj_FTPClient.Connected)
    End Get
  End Property

  Public ReadOnly Property CurrentDirectory() As String
    Get

      Return (mstr_CurrentDirectory)
    End Get
  End Property

  Public Sub ClearErrors()
    mstr_ErrorMessage = ""
    mbol_HasFTPError = False
  End Sub

  ''' <summary>
  ''' Public so that callers can record their own failures. It replaces any earlier message
  ''' instead of adding to it.
  ''' </summary>
  Public Sub SetError(ByVal Message As String)
    mstr_ErrorMessage = Message
    mbol_HasFTPError = True
  End Sub

#End Region

#Region "FTP Methods"

  ''' <summary>
  ''' Connects and logs in. Errors are recorded, not thrown.
  ''' </summary>
  Public Sub Login()
    Try

      Me.mobj_FTPClient.KeepAliveInterval = 90
      Me.mobj_FTPClient.Timeout = 9000

      Dim bolConnected As Boolean = False
      Try
        ' Always passive here, whatever UsePassive holds.
        Me.mobj_FTPClient.PassiveTransfer = True
        Me.mobj_FTPClient.Connect(Me.mstr_FTPHost)
        Me.mobj_FTPClient.Login(Me.mstr_FTPUsername, Me.mstr_FTPPassword)
        bolConnected = True
      Catch ex As Exception
        Throw ex
      End Try


      mstr_RootFolder = Me.mobj_FTPClient.GetCurrentFolder() 'Best way to get the rootfolder from your login. Cannot change below this folder
    Catch ex As FtpAbortException
      Me.SetError(ex.Message)
    Catch ex As FtpInternalException
      Me.SetError(ex.Message)
    Catch ex As FtpInvalidStateException
      Me.SetError(ex.Message)
    Catch ex As FtpIOException
      Me.SetError(ex.Message)
    Catch ex As FtpReplyException
      Me.SetError(ex.Message)
    Catch ex As FtpSslException
      Me.SetError(ex.Message)
    Catch ex As FtpTimeoutException
      Me.SetError(ex.Message)
    Catch ex As FtpException
      Me.SetError(ex.Message)
    Catch ex As Exception
      Me.SetError(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Disconnect errors are recorded, not thrown.
  ''' </summary>
  Public Sub LogOff()
    Try
      Me.mbol_ExplicitlyLoggingOff = True
      Me.mobj_FTPClient.Disconnect()

    Catch ex As FtpAbortException
      Me.SetError(ex.Message)
    Catch ex As FtpInternalException
      Me.SetError(ex.Message)
    Catch ex As FtpInvalidStateException
      Me.SetError(ex.Message)
    Catch ex As FtpIOException
      Me.SetError(ex.Message)
    Catch ex As FtpReplyException
      Me.SetError(ex.Message)
    Catch ex As FtpSslException
      Me.SetError(ex.Message)
    Catch ex As FtpTimeoutException
      Me.SetError(ex.Message)
    Catch ex As FtpException
      Me.SetError(ex.Message)
    Catch ex As Exception
      Me.SetError(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Moves to the starting folder, then through each "/"-separated segment of ChangeDirectoryTo
  ''' after the first. Example: with a starting folder of "Root", "/Root/A/B" gives the segments
  ''' [Root, A, B]; it changes to Root unless already there, then to A and B.
  ''' </summary>
  Public Sub ChangeDirectory(ByVal ChangeDirectoryTo As String)
    Try
      ' Read before the blank check, so CurrentDirectory reflects the server even when no change
      ' is requested.
      mstr_CurrentDirectory = Me.mobj_FTPClient.GetCurrentFolder()

      'If the ChangeDirectoryTo is ""
      If ChangeDirectoryTo.Trim = "" Then Exit Sub

      '******************************************************************
      'Determine delimiter based on ChangeDirectoryTo path in
      'case it's unix (/) or dos (\) based
      Dim strPathDelimiterToUse As String = Me.mobj_FTPClient.ServerFolderSeparator
      If Left(ChangeDirectoryTo, 1) = "/" Then strPathDelimiterToUse = "/"
      If Left(ChangeDirectoryTo, 1) = "\" Then strPathDelimiterToUse = "\"

      Dim strStartingFolder As String = ""
      ' A non-blank FTPRoot2 selects the second configured starting path.
      If (BelreNo.WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "") Then
        strStartingFolder = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
      Else
        strStartingFolder = BelreNo.WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
      End If

      ' Only "/" splits segments, and blank segments from leading, trailing or doubled slashes
      ' are dropped below.
      Dim arrayFolders() As String = ChangeDirectoryTo.Split("/".ToCharArray)
      Dim arrayFoldersNoBlank As New ArrayList

      'Find Starting Folder and remove duplicates
      Dim bolFoundDuplicate As Boolean = False
      ' Counts how many segments equal the starting folder, ignoring case and surrounding
      ' spaces.
      Dim intStartingFolderPosition As Integer = 0
      For Each strFolderName As String In arrayFolders
        If (strFolderName.Trim <> "") Then
          'Add name to list
          arrayFoldersNoBlank.Add(strFolderName.Trim)

          'We want to throw out duplicates of the starting folder from now on
          If (strFolderName.ToUpper.Trim = strStartingFolder.ToUpper.Trim) Then
            intStartingFolderPosition += 1
            If (intStartingFolderPosition > 1) Then bolFoundDuplicate = True
          End If
        End If
      Next

      'Change to the starting folder unless already there
      If mstr_CurrentDirectory.ToUpper.Trim.Replace("\", "").Replace("/", "") <> strStartingFolder.ToUpper.Trim.Replace("\", "").Replace("/", "") Then

        'If mstr_CurrentDirectory is already set to the StartingFolder then don't start from drive root again
        ChangeDirectoryAndApplyPathSeperator(strStartingFolder)

      End If

      ' Segment 0 is skipped whatever its name, because the starting folder has already been
      ' applied.
      Dim intStep As Integer = 0
      For Each strFolderName As String In arrayFoldersNoBlank
        'Don't do this for the 1st element in list AFTER removing duplicates
        'In case we need to start at a folder off the drive root
        'For example, "AlroNia" or "123"
        If (intStep > 0) Then ChangeDirectoryAndApplyPathSeperator(strFolderName)
        intStep += 1
      Next

    Catch ex As Exception
      'throw earlier so you can respond appropriately
      Throw ex
    End Try
  End Sub

  Private Sub ChangeDirectoryAndApplyPathSeperator(ByVal DirectoryName As String)

    Dim intTrys As Integer = 0
    Try

      intTrys += 1

      mstr_CurrentDirectory = DirectoryName

    Catch ex As Exception
      'Don't throw exception on navigating backwards from the root that we saved
      '  You can't go below the root so by definition there can NOT be an error=>So we ignore and
      Exit Sub
    End Try
  End Sub

  ''' <summary>
  ''' Returns the listing as a DataTable. When the failure is recorded instead of thrown, the
  ''' result is an empty table with no columns.
  ''' </summary>
  Public Function GetFileList(ByVal ChangeDirectoryTo As String) As DataTable
    Me.ClearErrors()

    Dim dt As New DataTable

    'NEW CODE
    Try
      dt = Me.mobj_WC_FTPManager.GetFileListForDirectoryAsDataTable(ChangeDirectoryTo)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Retry the call once
      If mint_SubRoutineTrys = 0 Then
        ' If this retry throws, the exception goes to the caller and the counter stays at 1.
        mint_SubRoutineTrys += 1
        dt = Me.mobj_WC_FTPManager.GetFileListForDirectoryAsDataTable(ChangeDirectoryTo)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

    Return dt

  End Function

  ''' <summary>
  ''' Same single-retry rule as GetFileList.
  ''' </summary>
  Public Sub UploadFile(ByVal ChangeDirectoryTo As String, ByVal LocalFileName As String)
    Me.ClearErrors()

    'NEW CODE
    Try
      Me.mobj_WC_FTPManager.UploadFileToServer(ChangeDirectoryTo, LocalFileName)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Retry the call once
      If mint_SubRoutineTrys = 0 Then
        mint_SubRoutineTrys += 1
        Me.mobj_WC_FTPManager.UploadFileToServer(ChangeDirectoryTo, LocalFileName)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

  End Sub

  ''' <summary>
  ''' Does not clear earlier errors first.
  ''' </summary>
  Public Sub DownloadFile(ByVal ChangeDirectoryTo As String, ByVal RemoteFileName As String, ByVal LocalFileName As String)
    'NEW CODE
    Try
      Me.mobj_WC_FTPManager.DownloadFileFromServer(ChangeDirectoryTo, RemoteFileName, LocalFileName)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Enclosing actual call in a Try/Catch loop
      If mint_SubRoutineTrys = 0 Then
        mint_SubRoutineTrys += 1
        Me.mobj_WC_FTPManager.DownloadFileFromServer(ChangeDirectoryTo, RemoteFileName, LocalFileName)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

  End Sub

  Public Sub DeleteFile(ByVal ChangeDirectoryTo As String, ByVal RemoteFileName As String)
    'NEW CODE
    Try
      Me.mobj_WC_FTPManager.DeleteFileFromServer(ChangeDirectoryTo, RemoteFileName)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Enclosing actual call in a Try/Catch loop
      If mint_SubRoutineTrys = 0 Then
        mint_SubRoutineTrys += 1
        Me.mobj_WC_FTPManager.DeleteFileFromServer(ChangeDirectoryTo, RemoteFileName)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

  End Sub

  ''' <summary>
  ''' The path is ChangeDirectoryTo &amp; "/" &amp; FolderName.
  ''' </summary>
  Public Sub DeleteFolder(ByVal ChangeDirectoryTo As String, ByVal FolderName As String)
    'NEW CODE
    Try
      Me.mobj_WC_FTPManager.RemoveDirectoryFromServer(ChangeDirectoryTo & "/" & FolderName)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Enclosing actual call in a Try/Catch loop
      If mint_SubRoutineTrys = 0 Then
        mint_SubRoutineTrys += 1
        ' The retry calls DeleteFolder again, which sees the counter at 1. A second failure is
        ' therefore recorded and the counter reset, rather than thrown as in the other
        ' operations.
        Me.DeleteFolder(ChangeDirectoryTo, FolderName)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

  End Sub

  Public Sub CreateFolder(ByVal ChangeDirectoryTo As String, ByVal FolderName As String)
    'NEW CODE
    Try
      ' Example: "Root" and "New" give "Root/New". A ChangeDirectoryTo that ends in "/" gives a
      ' doubled slash.
      Me.mobj_WC_FTPManager.CreateDirectoryOnServer(ChangeDirectoryTo & "/" & FolderName)
    Catch ex As Exception
      'Does the following trick to workaround certain ftp servers with firewalls => Enclosing actual call in a Try/Catch loop
      If mint_SubRoutineTrys = 0 Then
        mint_SubRoutineTrys += 1
        Me.mobj_WC_FTPManager.CreateDirectoryOnServer(ChangeDirectoryTo & "/" & FolderName)
      Else
        mint_SubRoutineTrys = 0
        Me.SetError(ex.Message)
      End If
    End Try

  End Sub

  Public Sub DownloadFileFromFullURL(ByVal FTPURLIncludingFileName As String, ByVal LocalFileName As String, ByVal FTPUsername As String, ByVal FTPPassword As String)
    Try
      Dim strFTPFileToFetch As String = FTPURLIncludingFileName
      If (Not strFTPFileToFetch.ToUpper.StartsWith("FTP://")) Then strFTPFileToFetch = "ftp://" & strFTPFileToFetch

      Dim reqFTP As FtpWebRequest
      reqFTP = CType(FtpWebRequest.Create(strFTPFileToFetch), FtpWebRequest)
      reqFTP.Credentials = New NetworkCredential(FTPUsername, FTPPassword)
      reqFTP.Method = WebRequestMethods.Ftp.DownloadFile
      reqFTP.UseBinary = mbol_UseBinary
      reqFTP.EnableSsl = mbol_FTPUseSSL
      reqFTP.UsePassive = mbol_FTPUseSSL

      Dim resFTPResponse As FtpWebResponse


      ' A VB array bound is the upper index, so this holds 2049 bytes, while each read asks for
      ' at most 2048.
      Dim buffer(2048) As Byte
      Dim iBytesWritten As Integer = 0
      Dim iBytes As Integer = -1

      Dim stream As Stream = reqFTP.GetRequestStream()

      Dim fs As Stream = File.OpenRead(LocalFileName)
      ' The loop ends after a read returns 0. Writing 0 bytes on that last pass adds nothing to
      ' the stream.
      While iBytes <> 0
        iBytes = fs.Read(buffer, 0, 2048)

        stream.Write(buffer, 0, iBytes)

        iBytesWritten += iBytes
      End While

      fs.Close()
      stream.Close()

      resFTPResponse = CType(reqFTP.GetResponse(), FtpWebResponse)
      resFTPResponse.Close()

    Catch ex As Exception
      Throw ex
    End Try
  End Sub

#End Region


End Class
