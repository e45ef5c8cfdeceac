' Wraps one row of the WebContent table. The properties hold its values, and the write methods
' concatenate them into INSERT and UPDATE statements run through IG_Data, with the file content
' passed separately as an image parameter. String properties are kept already quoted for SQL, so
' the statements use them directly; ContentID is filled by InsertWebContent and then keys every
' update, approval and delete. Read helpers return Title/URL/ContentID tables for content that is
' unexpired and passes the approval setting. Other helpers open a stored file through the shell,
' rewrite stored HTML, and extract user-control tags and their attributes from HTML text.
Imports System.Data.SqlClient
Imports BelreNo
Imports System.Web
Imports System.IO

Imports System.Xml

Imports Telerik.Windows.Controls
Imports ElsaRo

''' <summary>
''' Most members work on the fields below, so callers set ContentID and the other properties before
''' calling a write method. The list and URL helpers take their inputs as arguments instead.
''' </summary>
Public Class IG_WebContent

    ''' <summary>
    ''' Key of the row this instance stands for. It stays 0 until InsertWebContent stores the value
    ''' returned by the insert, or until a caller sets ContentID; every UPDATE and DELETE here uses
    ''' it in its WHERE clause.
    ''' </summary>
    Private mint_ContentID As Integer = 0
    ''' <summary>
    ''' Every mstr_ field except the file path holds a ready SQL literal, quotes included, so the
    ''' default "''" is an empty string literal and not an empty .NET string. Setting ContentTitle
    ''' to O'Brien stores 'O''Brien', and the getter returns that quoted form.
    ''' </summary>
    Private mstr_ContentTitle As String = "''"
    Private mstr_ContentDescr As String = "''"
    Private mstr_ContentFormat As String = "''"
    Private mstr_FileType As String = "''"
    Private mint_ContentTypeID As Integer = 0
    Private mstr_ContentFilePath As String = ""
    ''' <summary>
    ''' Stays Nothing until GetContentFileBytesFromContentFilePath fills it or a caller assigns
    ''' ContentFileBytes. InsertWebContent and UpdateWebContentFile refill it from the path before
    ''' binding it.
    ''' </summary>
    Private mbyt_ContentFileBytes() As Byte
    Private mstr_HTML As String = "''"
    Private mstr_ReferralType As String = "''"
    Private mint_ProfileID As Integer = 0
    Private mint_Expires As Integer = 0
    ''' <summary>
    ''' Literal date used as the default for dates that have not been given; it goes into the SQL
    ''' text as '1/1/1900'.
    ''' </summary>
    Private mstr_DateExpires As String = "'1/1/1900'"
    Private mint_Approved As Integer = 0
    Private mint_ApprovedBy As Integer = 0
    Private mstr_ApprovedDate As String = "'1/1/1900'"
    Private mint_RestrictForMembersOnly As Integer = 0
    Private mint_RestrictForAffiliations As Integer = 0
    Private mstr_MenuText As String = "''"
    Private mstr_MetaKeywords As String = "''"
    Private mstr_MetaDescription As String = "''"
    Private mstr_PageTitle As String = "''"
    ''' <summary>
    ''' Defaults to today's date, quoted for SQL, formatted with the culture the thread has when the
    ''' field initializer runs.
    ''' </summary>
    Private mstr_ContentDate As String = "'" & System.DateTime.Today.ToShortDateString & "'"
    Private mstr_ChangedBy As String = "''"
    Private mstr_DateCreated As String = "'" & System.DateTime.Today.ToShortDateString & "'"
    Private mstr_DateChanged As String = "'" & System.DateTime.Today.ToShortDateString & "'"
    Private mstr_RestrictedMessage As String = "''"
    Private mintShowRestrictedAsTeaser As Integer = 0
    Private mstr_NotifyEmail As String = "''"
    Private mstr_StartDate As String = "'1/1/1900'"
    Private mstr_SQL As String = "''"
    Private mstr_SQLDirectExportType As String = "''"
    Private mint_Internal As Integer = 0
    Private mint_RoleID As Integer = 0

    Property ContentID As Integer
        'units integer
        Get
            Return mint_ContentID
        End Get
        Set(value As Integer)
            mint_ContentID = value
        End Set
    End Property

    Property ContentTitle As String
        Get
            Return mstr_ContentTitle
        End Get
        Set(value As String)
            ' Quoting and doubling happen on every assignment, so passing a getter's result back
            ' to the setter quotes it a second time: 'a' becomes '''a'''.
            mstr_ContentTitle = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ContentDescr As String
        Get
            Return mstr_ContentDescr
        End Get
        Set(value As String)
            mstr_ContentDescr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ContentFormat As String
        Get
            Return mstr_ContentFormat
        End Get
        Set(value As String)
            mstr_ContentFormat = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property FileType As String
        Get
            Return mstr_FileType
        End Get
        Set(value As String)
            mstr_FileType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ContentTypeID As Integer
        Get
            Return mint_ContentTypeID
        End Get
        Set(value As Integer)
            mint_ContentTypeID = value
        End Set
    End Property

    Property ContentFilePath As String
        Get
            Return mstr_ContentFilePath
        End Get
        Set(value As String)
            ' The only string field kept raw, because it is a file system path read by
            ' GetContentFileBytesFromContentFilePath and never goes into SQL text.
            mstr_ContentFilePath = value
        End Set
    End Property

    Property ContentFileBytes As Byte()
        Get
            Return mbyt_ContentFileBytes
        End Get
        Set(value As Byte())
            mbyt_ContentFileBytes = value
        End Set
    End Property

    Property HTML As String
        Get
            Return mstr_HTML
        End Get
        Set(value As String)
            mstr_HTML = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ReferralType As String
        Get
            Return mstr_ReferralType
        End Get
        Set(value As String)
            mstr_ReferralType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Property Expires As Integer
        Get
            Return mint_Expires
        End Get
        Set(value As Integer)
            mint_Expires = value
        End Set
    End Property

    Property DateExpires As String
        Get
            Return mstr_DateExpires
        End Get
        Set(value As String)
            ' The caller's text goes into the statement as given, so the date format must be one
            ' the database accepts from a string literal.
            mstr_DateExpires = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property Approved As Integer
        Get
            Return mint_Approved
        End Get
        Set(value As Integer)
            mint_Approved = value
        End Set
    End Property

    Property ApprovedBy As Integer
        Get
            Return mint_ApprovedBy
        End Get
        Set(value As Integer)
            mint_ApprovedBy = value
        End Set
    End Property

    Property ApprovedDate As String
        Get
            Return mstr_ApprovedDate
        End Get
        Set(value As String)
            mstr_ApprovedDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property RestrictForMembersOnly As Integer
        Get
            Return mint_RestrictForMembersOnly
        End Get
        Set(value As Integer)
            mint_RestrictForMembersOnly = value
        End Set
    End Property

    Property RestrictForAffiliations As Integer
        'units integer
        Get
            Return mint_RestrictForAffiliations
        End Get
        Set(value As Integer)
            mint_RestrictForAffiliations = value
        End Set
    End Property

    Property MenuText As String
        'units varchar(50)
        Get
            Return mstr_MenuText
        End Get
        Set(value As String)
            mstr_MenuText = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Property MetaKeywords As String
        'units varchar(255)
        Get
            Return mstr_MetaKeywords
        End Get
        Set(value As String)
            mstr_MetaKeywords = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Property MetaDescription As String
        'units varchar(255)
        Get
            Return mstr_MetaDescription
        End Get
        Set(value As String)
            mstr_MetaDescription = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property


    Property PageTitle As String
        'units varchar(75)
        Get
            Return mstr_PageTitle
        End Get
        Set(value As String)
            mstr_PageTitle = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Property ContentDate As String
        Get
            Return mstr_ContentDate
        End Get
        Set(value As String)
            ' Same quoting as the properties above. String.Replace is used here instead of the VB
            ' Replace function, and it needs a non-Nothing value.
            mstr_ContentDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property DateCreated As String
        Get
            Return mstr_DateCreated
        End Get
        Set(value As String)
            mstr_DateCreated = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property DateChanged As String
        Get
            Return mstr_DateChanged
        End Get
        Set(value As String)
            mstr_DateChanged = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property RestrictedMessage As String
        Get
            Return mstr_RestrictedMessage
        End Get
        Set(value As String)
            mstr_RestrictedMessage = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property ShowRestrictedAsTeaser As Integer
        Get
            Return mintShowRestrictedAsTeaser
        End Get
        Set(value As Integer)
            mintShowRestrictedAsTeaser = value
        End Set
    End Property

    Property NotifyEmail As String
        Get
            Return mstr_NotifyEmail
        End Get
        Set(value As String)
            mstr_NotifyEmail = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property StartDate As String
        Get
            Return mstr_StartDate
        End Get
        Set(value As String)
            mstr_StartDate = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property SQL As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            ' The SQL text is stored as a string literal in the SQL column. It is not run by this
            ' class.
            mstr_SQL = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property SQLDirectExportType As String
        Get
            Return mstr_SQLDirectExportType
        End Get
        Set(value As String)
            mstr_SQLDirectExportType = "'" & value.Replace("'", "''") & "'"
        End Set
    End Property

    Property Internal As Integer
        Get
            Return mint_Internal
        End Get
        Set(value As Integer)
            mint_Internal = value
        End Set
    End Property

    Property RoleID As Integer
        Get
            Return mint_RoleID
        End Get
        Set(value As Integer)
            mint_RoleID = value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether a row of this format carries a file. HTML, RSS and EXPORT return False, and
    ''' every other format returns True, including the default empty one.
    ''' </summary>
    Public Function FileRequired() As Boolean

        Dim bolR As Boolean = True
        Try

            ' Removes the surrounding quotes from the stored literal before comparing. For
            ' example, ContentFormat "rss " is stored as 'rss ', becomes "RSS", and FileRequired
            ' returns False.
            Dim strFormat = mstr_ContentFormat.ToUpper.Trim.Replace("'", "")

            If Not strFormat = "HTML" AndAlso Not strFormat = "RSS" AndAlso Not strFormat = "EXPORT" Then

            Else

                bolR = False
                ' Exit Try skips the reset to True below, so the False set here is what gets
                ' returned.
                Exit Try

            End If

            bolR = True

        Catch ex As Exception
            Throw ex
        End Try

        Return bolR

    End Function

    Public Sub New()
        ' Sets the thread's culture to en-US so later date and number formatting on this thread
        ' follows US rules. VB runs field initializers before this statement, so the default date
        ' fields of the first instance use the thread's earlier culture.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' IDs collected by AddMultipleContentRecordsToWebContentMainForm_Add and handed to the main
    ''' form by AddMultipleContentRecordsToWebContentMainFormShow. Nothing in this class clears the
    ''' list.
    ''' </summary>
    Private mary_ContentIDs As New ArrayList

    ''' <summary>
    ''' Inserts this instance as a new row and stores the returned key in ContentID. The optional
    ''' transaction decides whether the insert runs inside the caller's connection and transaction.
    ''' </summary>
    Public Sub InsertWebContent(Optional ByVal TransactionObject As SqlTransaction = Nothing, Optional TransactionConnection As SqlConnection = Nothing)
        Try
            Dim DC As New IG_Data("")
            ' A timeout of 0 lets the command wait without limit, which matters when a large file
            ' is sent in @File.
            DC.SetCommandTimeout(0)

            ' The file always goes through a parameter, never through the SQL text. Formats
            ' without a file bind DBNull, so the ContentFile column is still listed in the
            ' statement.
            DC.AddParameterToSQLCommand("@File", SqlDbType.Image)

            If FileRequired() Then
                ' Reads ContentFilePath at insert time, so the path must point to an existing file
                ' whenever FileRequired is True. Otherwise the read throws and nothing is
                ' inserted.
                GetContentFileBytesFromContentFilePath()
                DC.SetSQLCommandParameterValue("@File", mbyt_ContentFileBytes)
            Else
                DC.SetSQLCommandParameterValue("@File", DBNull.Value)
            End If



            Dim strSQLCommand As String
            ' Column and value order must match one for one. String fields already contain their
            ' quotes, integers are written with ToString, and ContentFile is the only placeholder.
            strSQLCommand = "Insert Into WebContent(ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, ContentFile, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, DateChanged, RestrictedMessage,ShowRestrictedAsTeaser, NotifyEmail, StartDate, SQL, SQLDirectExportType, Internal, RoleID)VALUES(" & mstr_ContentTitle & ", " & mstr_ContentDescr & ", " & mstr_ContentFormat & ", " & mstr_FileType & ", " & mint_ContentTypeID.ToString & ", @File," & mstr_HTML & ", " & mstr_ReferralType & ", " & mint_ProfileID.ToString & ", " & mint_Expires.ToString & ", " & mstr_DateExpires & ", " & mint_Approved.ToString & ", " & mint_ApprovedBy.ToString & ", " & mstr_ApprovedDate & ", " & mint_RestrictForMembersOnly.ToString & ", " & mint_RestrictForAffiliations.ToString & ", " & mstr_MenuText & ", " & mstr_MetaKeywords & ", " & mstr_MetaDescription & ", " & mstr_PageTitle & ", " & mstr_ContentDate & ", " & mstr_ChangedBy & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_RestrictedMessage & ", " & mintShowRestrictedAsTeaser.ToString & ", " & mstr_NotifyEmail & ", " & mstr_StartDate & ", " & mstr_SQL & ", " & mstr_SQLDirectExportType & ", " & mint_Internal.ToString & ", " & mint_RoleID.ToString & ")"

            ' Only the transaction is checked. When it is given, the connection is passed along
            ' with it and is expected to be the one it belongs to.
            If TransactionObject Is Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the instance's ContentID, so
                ' later calls on this instance update the new row.
                mint_ContentID = DC.ExecuteInsertCommand(strSQLCommand, Nothing, Nothing)
            Else
                mint_ContentID = DC.ExecuteInsertCommand(strSQLCommand, TransactionConnection, TransactionObject)
            End If

            ' Cache clearing runs after the insert, using the new key.
            ClearDirectoryCacheIfNecessaryForWebContentRecord(mint_ContentID)
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every column except ContentFile for the row named by ContentID. Properties that
    ''' were never set write their defaults, such as empty strings and '1/1/1900', over the stored
    ''' values.
    ''' </summary>
    Public Sub UpdateWebContent()
        Try
            Dim DC As New IG_Data("")
            DC.ExecuteUpdateCommand("Update WebContent Set ContentTitle = " & mstr_ContentTitle & " , ContentDescr = " & mstr_ContentDescr & " , ContentFormat = " & mstr_ContentFormat & " , FileType = " & mstr_FileType & " , ContentTypeID = " & mint_ContentTypeID.ToString & " , HTML = " & mstr_HTML & " , ReferralType = " & mstr_ReferralType & " , ProfileID = " & mint_ProfileID.ToString & " , Expires = " & mint_Expires.ToString & " , DateExpires = " & mstr_DateExpires & " , Approved = " & mint_Approved.ToString & " , ApprovedBy = " & mint_ApprovedBy.ToString & " , ApprovedDate = " & mstr_ApprovedDate & " , RestrictForMembersOnly = " & mint_RestrictForMembersOnly.ToString & " , RestrictForAffiliations = " & mint_RestrictForAffiliations.ToString & " , MenuText = " & mstr_MenuText & " , MetaKeywords = " & mstr_MetaKeywords & " , MetaDescription = " & mstr_MetaDescription & " , PageTitle = " & mstr_PageTitle & ", ContentDate = " & mstr_ContentDate & ", ChangedBy = " & mstr_ChangedBy & ", DateCreated = " & mstr_DateCreated & ", DateChanged = " & mstr_DateChanged & ", RestrictedMessage = " & mstr_RestrictedMessage & ",ShowRestrictedAsTeaser = " & mintShowRestrictedAsTeaser.ToString & ", NotifyEmail = " & mstr_NotifyEmail & ", StartDate = " & mstr_StartDate & ", SQL = " & mstr_SQL & ", SQLDirectExportType = " & mstr_SQLDirectExportType & ", Internal = " & mint_Internal.ToString & ", RoleID = " & mint_RoleID.ToString & " Where ContentID = " & mint_ContentID.ToString, Nothing, Nothing)
            DC.Dispose()
            ' Runs only if the update did not throw, after the data object has been disposed.
            ClearDirectoryCacheIfNecessaryForWebContentRecord(mint_ContentID)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces only the stored file and its FileType, and stamps ChangedBy and DateChanged. The
    ''' bytes are read again from ContentFilePath, so that path must be set first.
    ''' </summary>
    Public Sub UpdateWebContentFile()
        Try

            Dim DC As New IG_Data("")


            GetContentFileBytesFromContentFilePath()

            DC.AddParameterToSQLCommand("@File", SqlDbType.Image)
            DC.SetSQLCommandParameterValue("@File", mbyt_ContentFileBytes)

            DC.ExecuteUpdateCommand("Update WebContent Set ContentFile = @File,FileType = " & mstr_FileType & " ,ChangedBy = " & mstr_ChangedBy & ", DateChanged = " & mstr_DateChanged & " Where ContentID = " & mint_ContentID.ToString, Nothing, Nothing)

            DC.Dispose()
            ClearDirectoryCacheIfNecessaryForWebContentRecord(mint_ContentID)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Writes only the approval columns and the change stamp for ContentID. It does not call the
    ''' cache clearing that the other write methods use.
    ''' </summary>
    Public Sub ApproveWebContentRecord()
        Try

            Dim DC As New IG_Data("")
            DC.ExecuteUpdateCommand("Update WebContent Set Approved = " & mint_Approved.ToString & ", ApprovedBy = " & mint_ApprovedBy.ToString & ", ApprovedDate = " & mstr_ApprovedDate & " ,ChangedBy = " & mstr_ChangedBy & ", DateChanged = " & mstr_DateChanged & " Where ContentID = " & mint_ContentID.ToString, Nothing, Nothing)
            DC.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stored row's format rather than this instance's ContentFormat field, so only rows
    ''' already saved as HTML accept new HTML. Any other format throws before the update runs.
    ''' </summary>
    Public Sub UpdateWebContentHTML()
        Try
            Dim DC As New IG_Data("")
            ' The scalar result is upper-cased and trimmed, so stored values such as 'html ' still
            ' pass the check below.
            Dim strFormat = DC.ExecuteScalarCommand("Select ContentFormat From WebContent Where ContentID = " & mint_ContentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString.ToUpper.Trim
            If Not strFormat = "HTML" Then Throw New Exception("The content format must be HTML.")
            DC.ExecuteUpdateCommand("Update WebContent Set HTML = " & mstr_HTML & " ,ChangedBy = " & mstr_ChangedBy & ", DateChanged = " & mstr_DateChanged & " Where ContentID = " & mint_ContentID.ToString, Nothing, Nothing)
            DC.Dispose()
            ClearDirectoryCacheIfNecessaryForWebContentRecord(mint_ContentID)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored HTML for one content ID. It throws if that row's format is not HTML, so
    ''' non-HTML rows never return their HTML column.
    ''' </summary>
    Public Function GetHTMLForWebContent(ByVal iContentID As Integer) As String
        Dim strHTML As String = ""
        Try
            Dim DC As New IG_Data("")
            Dim strFormat = DC.ExecuteScalarCommand("Select ContentFormat From WebContent Where ContentID = " & iContentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString.ToUpper.Trim
            If Not strFormat = "HTML" Then Throw New Exception("The content format must be HTML.")
            strHTML = DC.ExecuteScalarCommand("Select HTML From WebContent Where ContentID = " & iContentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return strHTML
    End Function

    ''' <summary>
    ''' Deletes the row named by ContentID.
    ''' </summary>
    Public Sub DeleteWebContent()
        Try

            Dim DC As New IG_Data("")
            ' Unlike the other write methods, the cache is cleared before the row is removed,
            ' while the record still exists.
            ClearDirectoryCacheIfNecessaryForWebContentRecord(mint_ContentID)
            DC.ExecuteDeleteCommand("Delete From WebContent Where ContentID = " & mint_ContentID.ToString, Nothing, Nothing)
            DC.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new list on each call: five upper-case extensions, each with its leading dot.
    ''' </summary>
    Public Function GetSupportedMediaFileTypeExtensions() As ArrayList
        Dim ar As New ArrayList
        Try

            ar.Add(".MP3")
            ar.Add(".MPEG")
            ar.Add(".WAV")
            ar.Add(".WMV")
            ar.Add(".SWF")

        Catch ex As Exception
            Throw ex
        End Try
        Return ar
    End Function

    ''' <summary>
    ''' Joins the supported extensions with a comma and a space, giving ".MP3, .MPEG, .WAV, .WMV,
    ''' .SWF". The separator is added only from the second item on.
    ''' </summary>
    Public Function GetSupportedMediaFileTypeExtensionsAsString() As String
        Dim strR As String = ""
        Dim strX As String

        Try
            For Each strX In GetSupportedMediaFileTypeExtensions()

                If strR = "" Then
                    strR = strX
                Else
                    strR &= ", " & strX

                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return strR
    End Function

    ''' <summary>
    ''' Compares case-insensitively, but the dot is part of each entry, so ".mp3" returns True while
    ''' "mp3" returns False. A result that is never set stays False.
    ''' </summary>
    Public Function IsMediaFileSupported(Extension As String) As Boolean

        Dim bolIsMediaFileSupported As Boolean

        Dim strX As String

        Try

            For Each strX In GetSupportedMediaFileTypeExtensions()

                If strX.ToUpper = Extension.ToUpper Then
                    bolIsMediaFileSupported = True
                    Exit For

                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return bolIsMediaFileSupported
    End Function

    Public Sub GetContentFileBytesFromContentFilePath()
        Try
            Dim finf As New System.IO.FileInfo(mstr_ContentFilePath)
            ' The size limit is skipped only when the application's initial catalog equals this
            ' one name, compared case-insensitively; every other catalog gets the limit.
            If WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper <> "WELRANO" Then
                ' 104857600 is 100 × 1024 × 1024 bytes, so a file of exactly 100 MB passes and one
                ' byte more throws.
                If finf.Length > 104857600 Then 'limit attachment to 100 MB
                    Throw New Exception("Files must be less than 100 MB in size.")
                End If
            End If

            If Not finf.Exists Then
                Throw New Exception(mstr_ContentFilePath & " does not exist.  Please select a valid file.")
            End If
            Dim myFile As FileStream
            ' The stream is opened read-only and closed right after the single Read, so the file
            ' is not held open once this method returns.
            myFile = New FileStream(mstr_ContentFilePath, FileMode.Open, FileAccess.Read)
            Dim aBytes(CInt(myFile.Length)) As Byte
            myFile.Read(aBytes, 0, CInt(myFile.Length))
            myFile.Close()
            ' The buffer becomes the instance's content. The local reference is then dropped, and
            ' the field keeps the only reference to it.
            mbyt_ContentFileBytes = aBytes
            aBytes = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless the Settings table requires approval. In that case only a user whose
    ''' role equals the configured approval role is allowed; for example, an approval role of 3
    ''' admits UserRoleID 3 and rejects 4.
    ''' </summary>
    Public Function IsUserAuthorizedToApproveWebContent(ByVal UserRoleID As Integer) As Boolean

        Dim bolR As Boolean = True

        Try
            Dim DC As New IG_Data("")
            ' Reads the first setting value through ExecuteScalarCommand. Each of the two settings
            ' needs its own query.
            If CBool(DC.ExecuteScalarCommand("Select WebContent_RequireApproval From Settings", IG_Data.ExpectedType.BooleanType, Nothing, Nothing)) = True Then
                If CInt(DC.ExecuteScalarCommand("Select WebContent_ApprovalRole From Settings", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) = UserRoleID Then
                    bolR = True
                Else
                    bolR = False
                End If
            Else
                bolR = True
            End If
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return bolR

    End Function


    ''' <summary>
    ''' Lists non-internal, unexpired, approval-passing content in title order, with the public page
    ''' URL for each one.
    ''' </summary>
    Public Function GetWebContentNonInternalRecords(Optional ByVal IncludeBlankRow As Boolean = False) As DataTable

        Dim dtbl As New DataTable

        Try
            Dim WU As New IG_WebUtilities
            ' The root folder is read once and reused for every row's URL.
            Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

            Dim DC As New IG_Data("")

            ' This Title/URL/ContentID layout is repeated in the list methods below, so callers
            ' can bind any of them the same way.
            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            Dim oRow As DataRow

            ' The optional first row lets a picker offer "None", which maps to ContentID 0 with an
            ' empty URL.
            If IncludeBlankRow Then
                oRow = dtbl.NewRow
                oRow("Title") = "None"
                oRow("ContentID") = 0
                oRow("URL") = ""
                dtbl.Rows.Add(oRow)
            End If

            ' A row is kept when it never expires or its DateExpires is still in the future. If
            ' approval is off, or the setting is NULL or has no row (ISNULL gives 0), any Approved
            ' value passes; if approval is on, the row needs Approved = 1.
            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where Internal = 0 AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                ' Gives URLs of the form WebRoot + root folder +
                ' "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" + the ID. The same
                ' pattern is built in GetWebContentURL.
                oRow("URL") = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & DC.DataReader("ContentID").ToString
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function

    ''' <summary>
    ''' Same filters as above without the Internal test, and image rows are excluded. A
    ''' ContentTypeID above 0 limits the list to that type; 0 or a negative number lists all types.
    ''' </summary>
    Public Function GetWebContentRecordsThatAreNotImages(Optional ByVal ContentTypeID As Integer = 0) As DataTable

        Dim dtbl As New DataTable

        Try
            Dim WU As New IG_WebUtilities
            Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)

            Dim strSQLCommand As String = ""
            If ContentTypeID > 0 Then
                strSQLCommand = "Select ContentID, ContentTitle From WebContent Where ContentTypeID = " & ContentTypeID.ToString & " AND ContentFormat <> 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC"
            Else
                strSQLCommand = "Select ContentID, ContentTitle From WebContent Where ContentFormat <> 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC"
            End If
            DC.OpenDataReader(strSQLCommand)

            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & DC.DataReader("ContentID").ToString
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function


    ''' <summary>
    ''' Combines the two filters above: non-internal rows only, and no image rows, with the same
    ''' expiry and approval rules.
    ''' </summary>
    Public Function GetWebContentNonInternalRecordsThatAreNotImages() As DataTable

        Dim dtbl As New DataTable

        Try
            Dim WU As New IG_WebUtilities
            Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where Internal = 0 AND ContentFormat <> 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & DC.DataReader("ContentID").ToString
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function

    ''' <summary>
    ''' Lists only image rows, internal ones included. The URL comes from GetWebContentImageURL,
    ''' which gives the same page URL as the other lists.
    ''' </summary>
    Public Function GetWebContentImages() As DataTable

        Dim dtbl As New DataTable

        Try
            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where ContentFormat = 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = GetWebContentImageURL(CInt(DC.DataReader("ContentID")))
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function

    ''' <summary>
    ''' Same as GetWebContentImages, but internal rows are left out.
    ''' </summary>
    Public Function GetWebContentNonInternalImages() As DataTable

        Dim dtbl As New DataTable

        Try
            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where Internal = 0 AND ContentFormat = 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = GetWebContentImageURL(CInt(DC.DataReader("ContentID")))
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function


    ''' <summary>
    ''' Lists non-internal HTML rows. The URL again comes from GetWebContentImageURL, which builds
    ''' the same content page URL used for every format.
    ''' </summary>
    Public Function GetWebContentNonInternalHTMLRecords() As DataTable

        Dim dtbl As New DataTable

        Try
            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where Internal = 0 AND ContentFormat = 'HTML' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = GetWebContentImageURL(CInt(DC.DataReader("ContentID")))
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function


    ''' <summary>
    ''' A ContentTypeID of 0 or less drops the type condition, so every unexpired, approval-passing
    ''' row is returned, internal ones included.
    ''' </summary>
    Public Function GetWebContentRecordsByContentTypeID(ByVal ContentTypeID As Integer) As DataTable

        Dim dtbl As New DataTable

        Try

            Dim WU As New IG_WebUtilities
            Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)

            Dim strSQLCommand As String = ""
            If ContentTypeID > 0 Then
                strSQLCommand = "Select ContentID, ContentTitle From WebContent Where ContentTypeID = " & ContentTypeID.ToString & " AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC"
            Else
                strSQLCommand = "Select ContentID, ContentTitle From WebContent Where  ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC"
            End If
            DC.OpenDataReader(strSQLCommand)

            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & DC.DataReader("ContentID").ToString
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function

    ''' <summary>
    ''' Keeps only HTML rows linked to the given interest type through the
    ''' WebContentAnnonymousWebInterestTypes table, with the usual expiry and approval rules.
    ''' </summary>
    Public Function GetWebContentRecordsForWebInterestType(ByVal WebInterestTypeID As Integer) As DataTable

        Dim dtbl As New DataTable

        Try
            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("Title", GetType(String))
            Dim dc2 = New DataColumn("URL", GetType(String))
            Dim dc3 = New DataColumn("ContentID", GetType(Integer))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)
            dtbl.Columns.Add(dc3)


            DC.OpenDataReader("Select ContentID, ContentTitle From WebContent Where ContentID in (Select WebContentAnnonymousWebInterestTypes.ContentID From WebContentAnnonymousWebInterestTypes Where WebContentAnnonymousWebInterestTypes.InterestTypeID = " & WebInterestTypeID.ToString & ") AND  ContentFormat = 'HTML' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentTitle ASC")
            Dim oRow As DataRow
            Do While DC.DataReader.Read
                oRow = dtbl.NewRow
                oRow("Title") = DC.DataReader("ContentTitle").ToString
                oRow("URL") = GetWebContentImageURL(CInt(DC.DataReader("ContentID")))
                oRow("ContentID") = CInt(DC.DataReader("ContentID"))
                dtbl.Rows.Add(oRow)
            Loop
            DC.CloseDataReader()
            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl

    End Function

    ''' <summary>
    ''' Builds the URL from the web root, the site root folder and the content ID, with no database
    ''' access. The result is identical to GetWebContentURL.
    ''' </summary>
    Public Function GetWebContentImageURL(ByVal ContentID As Integer) As String

        Dim WU As New IG_WebUtilities
        Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

        Dim strUrl As String = ""

        Try

            strUrl = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & ContentID.ToString & ""

        Catch ex As Exception
            Throw ex
        End Try

        Return strUrl

    End Function

    Public Function GetWebContentURL(ByVal ContentID As Integer) As String

        Dim WU As New IG_WebUtilities
        Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

        Dim strUrl As String = ""

        Try

            strUrl = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & ContentID.ToString & ""

        Catch ex As Exception
            Throw ex
        End Try

        Return strUrl

    End Function


    ''' <summary>
    ''' Wraps the same content page URL in an image tag.
    ''' </summary>
    Public Function GetWebContentImageHTMLTag(ByVal ContentID As Integer) As String

        Dim WU As New IG_WebUtilities
        Dim strWebsiteRootFolder As String = WU.GetWebsiteRootFolder

        Dim strTag As String = ""

        Try

            Dim strUrl As String = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebsiteRootFolder & "/WCPages/WCWebContent/WebContentPage.aspx?ContentID=" & ContentID.ToString & ""
            ' Carets stand in for double quotes while the string is built, then Replace swaps
            ' them. For ContentID 7 this gives <img src="…?ContentID=7" border="0">.
            Dim strT As String = "<img src=^" & strUrl & "^ border=^0^>"
            strTag = strT.Replace("^", ControlChars.Quote)

        Catch ex As Exception
            Throw ex
        End Try

        Return strTag

    End Function

    ''' <summary>
    ''' Writes a content row's stored file to the temp folder and opens it with the desktop shell.
    ''' It throws if the row is limited to a role other than the user's.
    ''' </summary>
    Public Sub OpenWebContentDocumentLocally(ByVal ContentID As Integer, ByVal UserRoleID As Integer)


        Try


            Dim DC As New IG_Data("")

            Dim strFileType As String = ""
            Dim intRoleID As Integer = 0
            DC.OpenDataReader("Select FileType, RoleID From WebContent Where ContentID = " & ContentID.ToString)
            ' If the ID matches no row, the loop never runs, FileType stays empty and RoleID stays
            ' 0, which counts as unrestricted.
            Do While DC.DataReader.Read
                strFileType = DC.DataReader.GetString(0)
                intRoleID = DC.DataReader.GetInt32(1)
            Loop
            DC.CloseDataReader()

            ' A RoleID of 0 means anyone may open the file. Any other value must equal the
            ' caller's role exactly.
            If intRoleID > 0 Then
                If UserRoleID <> intRoleID Then
                    Throw New Exception("The current user role (RoleID " & UserRoleID.ToString & ") does not have rights to view this content.")
                End If
            End If

            ' The temp name is fixed apart from FileType, so opening a second file of the same
            ' type overwrites the earlier copy. FileType ".pdf" gives a file named tmp.pdf.
            Dim strFilePath As String = System.IO.Path.GetTempPath & "\tmp" & strFileType

            ' A fixed 240-second limit is set for the file read, unlike the unlimited timeout used
            ' on insert.
            DC.SetCommandTimeout(240) 'in seconds
            Dim objFileData As Object = DC.ExecuteScalarCommand("Select ContentFile From WebContent Where ContentID = " & ContentID.ToString, IG_Data.ExpectedType.ImageType, Nothing, Nothing)
            ' A NULL ContentFile does not come back as a byte array, so that case goes to the
            ' message box instead of writing a file.
            If TypeOf (objFileData) Is Byte() Then

                Dim FileData As Byte() = CType(objFileData, Byte())

                Dim oFileWriter As New System.IO.FileStream(strFilePath, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                oFileWriter.Write(FileData, 0, FileData.Length - 1)
                oFileWriter.Close()

                ' Process.Start opens the file with whatever program the operating system links to
                ' its extension.
                System.Diagnostics.Process.Start(strFilePath)

            Else
                Windows.Forms.MessageBox.Show("File has no data", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Replaces every occurrence of Find in one HTML row's stored markup and returns the number of
    ''' rows the update reports changed, or 0 when nothing matched. Both the read and the write run
    ''' on the caller's transaction.
    ''' </summary>
    Public Function FindAndReplaceInWebContentHTML(ByVal Find As String, ByVal ReplaceWith As String, ByVal iContentID As Integer, ByVal TransactionObject As SqlClient.SqlTransaction, ByVal TransactionConnection As SqlClient.SqlConnection) As Integer

        Dim intRecordsChanged As Integer = 0


        Try


            ' Blank or whitespace-only Find text and a content ID of 0 are both rejected before
            ' any database work.
            If Find.Trim = "" Then
                Throw New Exception("The find parameter must not be blank")
            End If
            If iContentID = 0 Then
                Throw New Exception("A valid content id must be passed")
            End If


            Dim strFind As String = Find
            Dim strRepW As String = ReplaceWith
            Dim strHTML As String

            Dim DC As New IG_Data("")


            Dim IGSQL As New IG_SQLValidator
            ' Only the Find text goes through the validator. ReplaceWith is quoted only by
            ' doubling single quotes in the UPDATE below.
            If Not IGSQL.IsValidSQL(Find) Then
                Throw New Exception("The Find text contains an invalid SQL character: " & IGSQL.InvalidCharacter)
            End If

            ' The ContentFormat condition means a non-HTML row is never read or changed here, even
            ' if its ID is passed.
            strHTML = DC.ExecuteScalarCommand("Select HTML From WebContent WHERE ContentFormat = 'HTML' and ContentID = " & iContentID.ToString, IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString

            If strHTML.Trim <> "" Then
                ' Matching is case-sensitive. With HTML "<p>old old</p>", Find "old" and
                ' ReplaceWith "new", the row is saved as "<p>new new</p>" and the update's row
                ' count is returned.
                If strHTML.Contains(strFind) Then

                    Dim strReplacedHTML As String = strHTML.Replace(strFind, strRepW)

                    ' The whole replaced markup is written back as a quoted literal, with single
                    ' quotes doubled so apostrophes in the HTML survive.
                    intRecordsChanged += DC.ExecuteUpdateCommand("Update WebContent Set HTML = '" & strReplacedHTML.Replace("'", "''") & "' WHERE ContentFormat = 'HTML' and ContentID = " & iContentID.ToString, TransactionConnection, TransactionObject)

                End If
            End If

            DC.Dispose()


        Catch ex As Exception
            Throw ex
        End Try

        Return intRecordsChanged

    End Function

    ''' <summary>
    ''' Scans HTML for user-control tags and returns one row per tag with its text and character
    ''' positions. All opening tags come first, then all closing tags, each group in document order.
    ''' </summary>
    Public Function GetWebControlTagsInHTML(ByVal HTML As String) As DataTable

        Dim dtblR As New DataTable
        Dim dc1 = New DataColumn("HTMLTag", GetType(String))
        Dim dc2 = New DataColumn("StartPosition", GetType(Integer))
        Dim dc3 = New DataColumn("EndPosition", GetType(Integer))
        Dim dc4 = New DataColumn("Length", GetType(Integer))
        Dim dc5 = New DataColumn("ControlName", GetType(String))

        dtblR.Columns.Add(dc1)
        dtblR.Columns.Add(dc2)
        dtblR.Columns.Add(dc3)
        dtblR.Columns.Add(dc4)
        dtblR.Columns.Add(dc5)

        Try

            Dim intStartposition As Integer = 0
            Dim intEndPosition As Integer = 0

            Dim intPosition As Integer = 0
            Dim intLength As Integer = 0
            Dim bolInTag As Boolean = False
            Dim c As Char
            ' intPosition follows the index of c. intLength counts characters since the last
            ' recorded tag start, so at a closing ">" it equals the end position minus the start
            ' position.
            For Each c In HTML.ToCharArray

                If c = "<" Then

                    ' The count of 3 limits the search to the characters at the current "<", so
                    ' only tags that start with "<UC" (any case) begin a capture; other tags are
                    ' skipped.
                    If Not HTML.ToUpper.IndexOf("<UC", intPosition, 3) < 0 Then

                        intStartposition = intPosition
                        bolInTag = True
                        intLength = 0
                    End If
                End If


                ' A ">" ends a capture only while inside a matched tag, so ">" characters
                ' elsewhere in the document are ignored.
                If c.ToString = ">" And bolInTag Then
                    intEndPosition = intPosition

                    ' Length intLength + 1 includes both brackets. For "<uc1:Menu id=a>" starting
                    ' at 0, the ">" is at 14, intLength is 14, and the substring of length 15 is
                    ' the whole tag.
                    Dim strTag As String = HTML.Substring(intStartposition, intLength + 1)
                    Dim strContName As String = ""
                    If strTag.Contains(":") Then
                        Dim strUCName As String = ""


                        Dim iPos1 As Integer = strTag.IndexOf(":") + 1
                        Dim iPos2 As Integer = strTag.IndexOf(" ")
                        Dim iLength As Integer = iPos2 - intStartposition

                        strContName = ""

                    End If
                    Dim oRow As DataRow
                    oRow = dtblR.NewRow
                    oRow("HTMLTag") = strTag
                    oRow("StartPosition") = intStartposition
                    oRow("EndPosition") = intEndPosition
                    oRow("Length") = intLength
                    ' In this first pass, ControlName is always written as an empty string.
                    oRow("ControlName") = strContName

                    dtblR.Rows.Add(oRow)

                    bolInTag = False
                End If

                ' Counters advance after the checks, so the "<" at a tag start leaves intLength at
                ' 1 when the loop moves on.
                intLength += 1
                intPosition += 1
            Next

            ' Everything is reset so the second pass can look for closing tags the same way.
            intStartposition = 0
            intEndPosition = 0

            intPosition = 0
            intLength = 0
            bolInTag = False

            For Each c In HTML.ToCharArray

                If c = "<" Then

                    ' The count of 4 means only closing tags starting with "</UC" (any case) are
                    ' captured in this pass.
                    If Not HTML.ToUpper.IndexOf("</UC", intPosition, 4) < 0 Then

                        intStartposition = intPosition
                        bolInTag = True
                        intLength = 0
                    End If
                End If


                If c.ToString = ">" And bolInTag Then
                    intEndPosition = intPosition

                    Dim strTag As String = HTML.Substring(intStartposition, intLength + 1)
                    Dim strContName As String = ""
                    If strTag.Contains(":") Then
                        Dim strUCName As String = ""


                        Dim iPos1 As Integer = strTag.IndexOf(":") + 1
                        Dim iPos2 As Integer = strTag.Length - 1
                        Dim iLength As Integer = iPos2 - iPos1
                        Dim strName As String = strTag.Substring(iPos1, iLength)
                        strContName = strName & ".ascx"

                    End If
                    Dim oRow As DataRow
                    oRow = dtblR.NewRow
                    oRow("HTMLTag") = strTag
                    oRow("StartPosition") = intStartposition
                    oRow("EndPosition") = intEndPosition
                    oRow("Length") = intLength
                    ' Closing-tag rows also get an empty ControlName column.
                    oRow("ControlName") = ""

                    dtblR.Rows.Add(oRow)

                    bolInTag = False
                End If

                intLength += 1
                intPosition += 1
            Next

        Catch ex As Exception
            ' Errors, including an out-of-range search near the end of the text, are rethrown as a
            ' new exception whose message is the full text of the innermost one.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

        Return dtblR

    End Function

    ''' <summary>
    ''' Parses one tag as XML and returns a row per attribute with the element name, attribute name
    ''' and value. It goes through a temp file because XmlTextReader is opened from a path here.
    ''' </summary>
    Public Function GetWebControlTagAttributes(ByVal HTMLTag As String) As DataTable

        Dim dtblR As New DataTable

        Try

            Dim dc1 = New DataColumn("ElementName", GetType(String))
            Dim dc2 = New DataColumn("AttributeName", GetType(String))
            Dim dc3 = New DataColumn("AttributeValue", GetType(String))

            dtblR.Columns.Add(dc1)
            dtblR.Columns.Add(dc2)
            dtblR.Columns.Add(dc3)

            ' Each call overwrites the same temp file name.
            Dim strTempxmlfilePath As String = System.IO.Path.GetTempPath & "\tmp_webcontrolhtmltag.xml"

            My.Computer.FileSystem.WriteAllText(strTempxmlfilePath, HTMLTag, False)

            Dim reader As XmlTextReader = New XmlTextReader(strTempxmlfilePath)
            ' With no resolver, DTDs and external entities are not fetched. With Namespaces off, a
            ' prefixed name such as uc1:Menu is read as one plain name, so an undeclared prefix
            ' does not cause an error.
            reader.XmlResolver = Nothing
            reader.WhitespaceHandling = WhitespaceHandling.None
            reader.Namespaces = False
            Dim intX As Integer = 0
            While reader.Read
                Dim strElement As String = intX.ToString & "-" & reader.NodeType & " " & reader.Name & " " & reader.Value.ToString & " "
                Dim strElementT As String = reader.Name
                If reader.HasAttributes Then
                    Dim i As Integer = 0
                    ' MoveToAttribute places the reader on attribute i, so reader.Name below is
                    ' that attribute's name, while strElementT keeps the element's name.
                    For i = 0 To reader.AttributeCount - 1
                        reader.MoveToAttribute(i)
                        strElement = " ATT:" & reader.Name & " =" & reader.GetAttribute(i)
                        Dim oRow As DataRow

                        oRow = dtblR.NewRow
                        oRow("ElementName") = strElementT
                        oRow("AttributeName") = reader.Name
                        oRow("AttributeValue") = reader.GetAttribute(i).ToString

                        dtblR.Rows.Add(oRow)

                    Next
                End If

                intX += 1
            End While


            reader.Close()

        Catch
        End Try

        Return dtblR

    End Function

    ''' <summary>
    ''' Looks up a control's URL by comparing the part of the tag from the colon up to the first
    ''' space with each registered control name minus its extension. It returns "" when the tag has
    ''' no colon or nothing matches.
    ''' </summary>
    Public Function GetWebControlASCXURL(ByVal HTMLTag As String) As String

        Dim strUrl As String = ""

        Try


            If HTMLTag.Contains(":") Then
                Dim strUCName As String = ""


                Dim iPos1 As Integer = HTMLTag.IndexOf(":")
                Dim iPos2 As Integer = HTMLTag.IndexOf(" ")
                Dim iLength As Integer = iPos2 - iPos1
                strUCName = HTMLTag.Substring(iPos1, iLength)

                ' The loop does not stop on a match, so if several controls match, the URL of the
                ' last one wins.
                For Each drow As DataRow In WC_ApplicationManager.ApplicationInstance.WCWebControlService().GetAllWebControls().Tables(0).Rows
                    Dim strControlName As String = drow("ControlName").ToString
                    Dim strExt As String = IO.Path.GetExtension(strControlName)
                    ' Removes the extension text, such as ".ascx", so the comparison uses only the
                    ' base name, and compares case-insensitively after trimming.
                    Dim strBaseControlName As String = strControlName.Replace(strExt, "")
                    If strUCName.ToUpper.Trim = strBaseControlName.ToUpper.Trim Then
                        strUrl = drow("URL").ToString
                    End If
                Next


            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return strUrl

    End Function
    ''' <summary>
    ''' Takes the element name from the first attribute row and returns the text after its colon
    ''' plus ".ascx". A tag without attributes returns "".
    ''' </summary>
    Public Function GetWebControlNameFromFullHTMLTag(ByVal HTMLTag As String) As String

        Dim strUrl As String = ""

        Try

            For Each drow As DataRow In GetWebControlTagAttributes(HTMLTag).Rows
                Dim iPos1 As Integer = drow("ElementName").ToString.IndexOf(":")
                ' Mid is 1-based while IndexOf is 0-based, so the + 2 starts right after the
                ' colon. For "uc1:Menu", iPos1 is 3 and Mid from 5 gives "Menu", which becomes
                ' "Menu.ascx". With no colon, the whole name is kept.
                Dim strUcName As String = Mid(drow("ElementName").ToString, iPos1 + 2) & ".ascx"

                strUrl = strUcName
                ' Every row comes from the same single tag, so the first row already holds the
                ' element name.
                Exit For
            Next
        Catch ex As Exception
            Throw ex
        End Try

        Return strUrl

    End Function

    ''' <summary>
    ''' Returns content IDs and titles whose content type name equals contentType. The list is
    ''' headed by a "None" row with ID -1, for use in pickers.
    ''' </summary>
    Public Function GetWebContentIDAndTitle(ByVal contentType As String) As DataTable
        Dim dtbl As New DataTable
        Try
            Dim DC As New IG_Data("")

            Dim dc1 = New DataColumn("ContentID", GetType(Integer))
            Dim dc2 = New DataColumn("ContentTitle", GetType(String))

            dtbl.Columns.Add(dc1)
            dtbl.Columns.Add(dc2)

            Dim row As DataRow = dtbl.NewRow
            row(0) = -1
            row(1) = "None"
            dtbl.Rows.Add(row)

            ' Fill appends to the existing table, matching the query's columns by name, so the
            ' "None" row stays first.
            DC.GetDataAdapter("SELECT WebContent.ContentID, WebContent.ContentTitle FROM WebContent, WebContentType WHERE WebContent.ContentTypeID = WebContentType.ContentTypeID AND WebContentType.ContentType = '" & Replace(contentType, "'", "''") & "'", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtbl)

            DC.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtbl
    End Function


    ''' <summary>
    ''' Only queues the ID in mary_ContentIDs. Nothing is shown until the Show method runs on the
    ''' same instance.
    ''' </summary>
    Public Sub AddMultipleContentRecordsToWebContentMainForm_Add(ByVal ContentID As Integer)

        Try

            mary_ContentIDs.Add(ContentID)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Passes every queued ID to the main web content form: an open form is reused, otherwise a new
    ''' one is created. The dialog flag matters only when a new form has to be made.
    ''' </summary>
    Public Sub AddMultipleContentRecordsToWebContentMainFormShow(ByVal bolIsDialog As Boolean)
        Dim frm As Windows.Forms.Form
        Try
            Dim bolIsOpen As Boolean = False
            For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                ' The open form is found by its Name string, so renaming the form breaks this
                ' lookup and a second copy opens instead.
                If frm.Name = "frmWebContentMain" Then
                    bolIsOpen = True

                    Dim iContentID As Integer

                    For Each iContentID In mary_ContentIDs
                        CType(frm, Belbenix.frmWebContentMain).AddContentID(iContentID)
                    Next

                    ' The refresh comes after all IDs are added, so the reused form reloads once
                    ' with the full set.
                    CType(frm, Belbenix.frmWebContentMain).RefreshData()

                    WC_WindowsFormApplication.GetWPFApplicationHelperObject().SetSelectedWorkspaceTab(frm)

                    ' Stops after the first form with that name.
                    Exit For
                End If
            Next

            If Not bolIsOpen Then
                Dim frmContentMain As New frmWebContentMain

                Dim iContentID As Integer

                For Each iContentID In mary_ContentIDs
                    frmContentMain.AddContentID(iContentID)
                Next

                ' Dialog mode blocks until the form closes. Otherwise it opens maximized through
                ' ShowInSelvaTix and the call returns at once.
                If bolIsDialog Then
                    frmContentMain.DialogMode = True
                    frmContentMain.ShowDialog()
                Else
                    frmContentMain.WindowState = Windows.Forms.FormWindowState.Maximized
                    frmContentMain.ShowInSelvaTix()
                End If


            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new manager for each call and passes the content ID on to it.
    ''' </summary>
    Public Sub ClearDirectoryCacheIfNecessaryForWebContentRecord(ByVal ContentID As Integer)
        Dim mngr As New BelreNo.WC_WebContentManager
        mngr.ClearDirectoryCacheIfNecessaryForWebContentRecord(ContentID)
    End Sub

End Class
