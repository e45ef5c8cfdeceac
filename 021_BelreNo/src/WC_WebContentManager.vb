' Reads and writes WebContent rows as WC_WebContent objects, building SQL text and running it
' through WC_Data. Loaders select rows, with or without the ContentFile bytes. They pass each
' reader row to the shared MapDataReaderToObject, which copies whichever columns are present and
' derives the URL and image tag, and then snapshot the values as originals for change tracking.
' Insert, Update and Delete can join a caller's connection and transaction. Save drives them
' inside one transaction according to each object's collection state and marks every item
' Unchanged after commit. Shared helpers build and parse content page URLs, write a stored file to
' disk after a role check, and clear the directory cache for logo or listing content tied to a
' profile.
Imports WelviNo
Imports System.Web
Imports System.Threading
''' <summary>
''' Instances carry one setting, IncludeContentFileInDataRetrieval, which only the full-row loaders
''' read. Every method opens its own WC_Data unless a transaction connection is passed in, and the
''' Shared members need no instance at all.
''' </summary>
Public Class WC_WebContentManager
#Region "Member Vars"
    ''' <summary>
    ''' Backs IncludeContentFileInDataRetrieval. It is False by default, so full-row loads skip
    ''' ContentFile unless a caller opts in.
    ''' </summary>
    Private mbol_IncludeContentFileInDataRetrieval As Boolean = False
#End Region
#Region "Constants"
    ''' <summary>
    ''' Column list used when ContentFile is wanted. The names must match the ones
    ''' MapDataReaderToObject checks for, or those properties stay unset after a load.
    ''' </summary>
    Const mstr_SelectListAll = "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, ContentFile, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, DateChanged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExport, ReportDirectExportType, NotifyEmail, Internal, StartDate, SQL, SQLDirectExportType, RoleID"
    ''' <summary>
    ''' Same list as mstr_SelectListAll with only ContentFile left out. The two must be edited
    ''' together so that ContentFile stays the sole difference.
    ''' </summary>
    Const mstr_SelectListWithOutContentFile = "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, DateChanged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExport, ReportDirectExportType, NotifyEmail, Internal, StartDate, SQL, SQLDirectExportType, RoleID"
#End Region
#Region "Properties"
    ''' <summary>
    ''' Chooses between the two select lists in GetWebContentList and GetAllHtmlWebContentList, and
    ''' through GetWebContentList also in the type-ID loaders. ContentFile holds the stored file
    ''' bytes (OpenWebContentDocumentLocally fetches it as an image value), so leaving this False
    ''' keeps those loads smaller. Objects loaded that way do not have ContentFile filled from the
    ''' row.
    ''' </summary>
    Public Property IncludeContentFileInDataRetrieval As Boolean
        Get
            Return mbol_IncludeContentFileInDataRetrieval
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeContentFileInDataRetrieval = value
        End Set
    End Property
#End Region
#Region "CRUD"
    ''' <summary>
    ''' Adds one row and writes the new key back to obj.ContentID from ExecuteInsertCommand's
    ''' result. When TransactionConnection is given, the command runs on it with TransactionObject,
    ''' so Save can group several writes. Otherwise WC_Data uses its own connection.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_WebContent,
                      Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' The audit fields are stamped on the object before the SQL is built, so the caller's
        ' object and the new row carry the same user and local time. Any values the caller set for
        ' these fields are replaced.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        Try
            ' The column list and the VALUES list are matched by position, so adding or moving a
            ' column means editing both in the same place. Text goes through GetStringSQLValue,
            ' flags through GetBooleanSQLValue and dates through GetDateSQLValue. The integer keys
            ' ContentTypeID, ProfileID, ApprovedBy and RoleID are written unquoted with ToString.
            ' Only DateCreated and DateChanged use the WithTime form, so only they keep the time
            ' of day.
            Dim InsertCommand As String = "Insert Into WebContent(ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, ContentFile, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle, ContentDate, ChangedBy, DateCreated, DateChanged, RestrictedMessage, ShowRestrictedAsTeaser, ReportDirectExport, ReportDirectExportType, NotifyEmail, Internal, StartDate, SQL, SQLDirectExportType, RoleID)VALUES(" &
                                            "" & WC_Data.GetStringSQLValue(obj.ContentTitle) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ContentDescr) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ContentFormat) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.FileType) & ", " & _
                                            "" & obj.ContentTypeID.ToString & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ContentFile) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.HTML) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ReferralType) & ", " & _
                                            "" & obj.ProfileID.ToString & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & _
                                            "" & WC_Data.GetDateSQLValue(obj.DateExpires) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.Approved) & ", " & _
                                            "" & obj.ApprovedBy.ToString & ", " & _
                                            "" & WC_Data.GetDateSQLValue(obj.ApprovedDate) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.RestrictForMembersOnly) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.MenuText) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.MetaKeywords) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.MetaDescription) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.PageTitle) & ", " & _
                                            "" & WC_Data.GetDateSQLValue(obj.ContentDate) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                                            "" & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                            "" & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.RestrictedMessage) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.ShowRestrictedAsTeaser()) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.ReportDirectExport()) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.ReportDirectExportType) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.NotifyEmail) & ", " & _
                                            "" & WC_Data.GetBooleanSQLValue(obj.Internal) & ", " & _
                                            "" & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.SQL) & ", " & _
                                            "" & WC_Data.GetStringSQLValue(obj.SQLDirectExportType) & ", " & _
                                            "" & obj.RoleID.ToString & ")"
            Dim da As New WC_Data
            ' A caller's connection is used only when TransactionConnection is set, and
            ' TransactionObject is then passed with it, so both must come from the same open
            ' transaction.
            If TransactionConnection IsNot Nothing Then
                obj.ContentID = da.ExecuteInsertCommand(InsertCommand, TransactionConnection, TransactionObject)
            Else
                obj.ContentID = da.ExecuteInsertCommand(InsertCommand)
            End If
            da.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row whose ContentID matches obj.ContentID, so the object must
    ''' carry every value to keep, ContentFile and DateCreated included. A row count of zero is not
    ''' checked here. Like Insert, it can run inside a caller's transaction.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_WebContent,
                      Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        ' ChangedBy and DateChanged are restamped on the object, while DateCreated is written back
        ' exactly as the object holds it.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        obj.DateChanged = DateTime.Now.ToString
        Try
            ' Each SET value uses the same converter as the matching Insert value, so a property
            ' is written the same way whether the row is new or updated.
            Dim UpdateCommand As String = "Update WebContent " & _
                                            "Set ContentTitle = " & WC_Data.GetStringSQLValue(obj.ContentTitle) & ", " & _
                                            "ContentDescr = " & WC_Data.GetStringSQLValue(obj.ContentDescr) & ", " & _
                                            "ContentFormat = " & WC_Data.GetStringSQLValue(obj.ContentFormat) & ", " & _
                                            "FileType = " & WC_Data.GetStringSQLValue(obj.FileType) & ", " & _
                                            "ContentTypeID = " & obj.ContentTypeID.ToString & ", " & _
                                            "ContentFile = " & WC_Data.GetStringSQLValue(obj.ContentFile) & ", " & _
                                            "HTML = " & WC_Data.GetStringSQLValue(obj.HTML) & ", " & _
                                            "ReferralType = " & WC_Data.GetStringSQLValue(obj.ReferralType) & ", " & _
                                            "ProfileID = " & obj.ProfileID.ToString() & ", " & _
                                            "Expires = " & WC_Data.GetBooleanSQLValue(obj.Expires()) & ", " & _
                                            "DateExpires = " & WC_Data.GetDateSQLValue(obj.DateExpires) & ", " & _
                                            "Approved = " & WC_Data.GetBooleanSQLValue(obj.Approved) & ", " & _
                                            "ApprovedBy = " & obj.ApprovedBy.ToString & ", " & _
                                            "ApprovedDate = " & WC_Data.GetDateSQLValue(obj.ApprovedDate) & ", " & _
                                            "RestrictForMembersOnly = " & WC_Data.GetBooleanSQLValue(obj.RestrictForMembersOnly) & ", " & _
                                            "RestrictForAffiliations = " & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", " & _
                                            "MenuText = " & WC_Data.GetStringSQLValue(obj.MenuText) & ", " & _
                                            "MetaKeywords = " & WC_Data.GetStringSQLValue(obj.MetaKeywords) & ", " & _
                                            "MetaDescription = " & WC_Data.GetStringSQLValue(obj.MetaDescription) & ", " & _
                                            "PageTitle = " & WC_Data.GetStringSQLValue(obj.PageTitle) & ", " & _
                                            "ContentDate = " & WC_Data.GetDateSQLValue(obj.ContentDate) & ", " & _
                                            "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                                            "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                            "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                                            "RestrictedMessage = " & WC_Data.GetStringSQLValue(obj.RestrictedMessage) & ", " & _
                                            "ShowRestrictedAsTeaser = " & WC_Data.GetBooleanSQLValue(obj.ShowRestrictedAsTeaser()) & ", " & _
                                            "ReportDirectExport = " & WC_Data.GetBooleanSQLValue(obj.ReportDirectExport()) & ", " & _
                                            "ReportDirectExportType = " & WC_Data.GetStringSQLValue(obj.ReportDirectExportType) & ", " & _
                                            "NotifyEmail = " & WC_Data.GetStringSQLValue(obj.NotifyEmail) & ", " & _
                                            "Internal = " & WC_Data.GetBooleanSQLValue(obj.Internal) & ", " & _
                                            "StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & _
                                            "SQL = " & WC_Data.GetStringSQLValue(obj.SQL) & ", " & _
                                            "SQLDirectExportType = " & WC_Data.GetStringSQLValue(obj.SQLDirectExportType) & ", " & _
                                            "RoleID = " & obj.RoleID.ToString & _
                                            " Where ContentID = " & obj.ContentID.ToString
            Dim da As New WC_Data
            If TransactionConnection IsNot Nothing Then
                da.ExecuteUpdateCommand(UpdateCommand, TransactionConnection, TransactionObject)
            Else
                da.ExecuteUpdateCommand(UpdateCommand)
            End If
            da.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes the single row keyed by obj.ContentID. Only that key is read from the object, so its
    ''' other properties may be out of date without effect.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_WebContent,
                      Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing,
                      Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Try
            Dim DeleteCommand As String = "Delete From WebContent " & _
                                            "Where ContentID = " & obj.ContentID.ToString
            Dim da As New WC_Data
            If TransactionConnection IsNot Nothing Then
                da.ExecuteDeleteCommand(DeleteCommand, TransactionConnection, TransactionObject)
            Else
                da.ExecuteDeleteCommand(DeleteCommand)
            End If
            da.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Writes a whole list in one transaction on a single connection opened here. Each item's
    ''' ObjectCollectionState picks Insert, Update or Delete, and those methods reuse this
    ''' connection and transaction so all writes commit or roll back together. Items in any other
    ''' state are passed over.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_WebContent))
        Dim da As New WC_Data
        da.Connection.Open()
        ' The transaction uses isolation level ReadUncommitted. The connection must be open before
        ' BeginTransaction, hence the Open call just above.
        Dim objTran As SqlClient.SqlTransaction = da.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
        Try
            For Each obj In objCollection
                ' A zero ContentID means the row was never stored, so the item is inserted
                ' whatever state it was given. For example, an item marked Modified with ContentID
                ' 0 becomes Added, goes through Insert and receives its new key.
                If obj.ContentID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, da.Connection, objTran)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, da.Connection, objTran)

                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, da.Connection, objTran)

                End Select
            Next
            objTran.Commit()

            ' States are reset only after Commit succeeds, so on failure each item keeps its state
            ' and the same list can be saved again. Every item is set to Unchanged, including
            ' deleted ones, which stay in the list.
            For Each obj In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' On any failure, the transaction and the exception go to
            ' WC_SQLTransaction.RollBackTransaction, and that call decides what reaches the caller
            ' afterwards.
            Call WC_SQLTransaction.RollBackTransaction(objTran, ex)
        Finally
            ' Disposes the WC_Data that owns the shared connection, after either commit or
            ' rollback.
            da.Dispose()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Replaces only HTML, ChangedBy and DateChanged for one row, after reading its ContentFormat
    ''' to refuse non-HTML content. The format check trims and upper-cases, so ' html ' passes while
    ''' 'XHTML' throws. DateChanged here comes from the database's GetDate(), not the local clock
    ''' that Insert and Update use. ChangedBy is taken from the argument, not from the current
    ''' application user.
    ''' </summary>
    Public Sub UpdateWebContentHTML(ByVal ContentID As Integer, ByVal HTML As String, ByVal ChangedBy As String)
        Try
            Dim da As New WC_Data
            Dim ObjectContentFormat As String = da.ExecuteScalarCommand("Select ContentFormat From WebContent Where ContentID = " & ContentID.ToString, WC_Data.ExpectedType.StringType).ToString.ToUpper.Trim
            If ObjectContentFormat <> "HTML" Then Throw New Exception("The content format must be HTML.")
            da.ExecuteUpdateCommand("Update WebContent Set HTML = " & WC_Data.GetStringSQLValue(HTML) & " ,ChangedBy = " & WC_Data.GetStringSQLValue(ChangedBy) & ", DateChanged = GetDate() Where ContentID = " & ContentID.ToString)
            da.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Loads full WC_WebContent objects for the given keys in one IN query. An empty key list sends
    ''' no query and returns an empty list. There is no ORDER BY, so the order need not follow
    ''' ContentIDs. A repeated key yields one object, so IDs {7, 3, 7} give at most two objects, and
    ''' keys with no row are simply absent.
    ''' </summary>
    Public Function GetWebContentList(ByVal ContentIDs As List(Of Integer)) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            If ContentIDs.Count > 0 Then
                Dim SelectList As String = ""
                ' ContentFile is read only when IncludeContentFileInDataRetrieval is True.
                If IncludeContentFileInDataRetrieval = False Then
                    SelectList = mstr_SelectListWithOutContentFile
                Else
                    SelectList = mstr_SelectListAll
                End If
                ' The keys are joined by WC_ListHelper.ConvertListToCommaSeperatedString into the
                ' IN list, so {7, 3} selects exactly those two rows if they exist.
                Dim SelectCommand As String = "Select " & SelectList & " From WebContent Where ContentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ContentIDs) & ")"
                da.OpenDataReader(SelectCommand, CommandType.Text)
                Do While da.DataReader.Read
                    Dim obj As New WC_WebContent
                    MapDataReaderToObject(da.DataReader, obj)
                    ' Snapshotting the loaded values as originals right after mapping lets later
                    ' change tracking compare edits against what the database held.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectCollection.Add(obj)
                Loop
                da.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Returns keys only, for content of the named type that is currently live. A row is live when
    ''' it does not expire, or expires after the database's current time, and it passes the approval
    ''' test. That test keeps a row when Approved is 1 or when Approved equals
    ''' settings.WebContent_RequireApproval. With that setting at 0, rows with Approved 0 pass too;
    ''' with it at 1, only approved rows pass. An empty type name returns an empty list without
    ''' querying.
    ''' </summary>
    Public Function GetWebContentIDsFromWebContentType(ByVal WebContentType As String,
                                                  ByVal WebContentFormat As WC_WebContent.Format) As List(Of Integer)
        Dim ObjectCollection As New List(Of Integer)
        Dim da As New WC_Data
        Try
            If WebContentType <> "" Then
                Const SelectField As String = "ContentID"
                Dim SelectCommand As String = ""
                ' Format.All skips the format filter. Any other value is compared by its enum name
                ' against ContentFormat, so the enum names must match the stored text.
                If WebContentFormat = WC_WebContent.Format.All Then
                    ' The type name goes through this WC_Data instance's GetSQLReadyString before
                    ' it is placed in the text.
                    SelectCommand = "select " & SelectField & " from WebContent join webcontenttype on webcontent.contenttypeid = WebContentType.ContentTypeID where WebContentType.ContentType = " & da.GetSQLReadyString(WebContentType.ToString) & " and (webcontent.Expires=0 or (webcontent.Expires=1 and webcontent.DateExpires > GetDate())) and (webcontent.Approved = 1 or webcontent.Approved=(select WebContent_RequireApproval from settings))"
                Else
                    SelectCommand = "select " & SelectField & " from WebContent join webcontenttype on webcontent.contenttypeid = WebContentType.ContentTypeID where WebContentType.ContentType = " & da.GetSQLReadyString(WebContentType.ToString) & " and webcontent.ContentFormat='" & WebContentFormat.ToString & "' and (webcontent.Expires=0 or (webcontent.Expires=1 and webcontent.DateExpires > GetDate())) and (webcontent.Approved = 1 or webcontent.Approved=(select WebContent_RequireApproval from settings))"
                End If
                da.OpenDataReader(SelectCommand, CommandType.Text)
                Do While da.DataReader.Read
                    ' ContentID is read by column name and cast to Integer for each row.
                    ObjectCollection.Add(CType(da.DataReader.Item("ContentID"), Integer))
                Loop
                da.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Applies the same live and approval filters as GetWebContentIDsFromWebContentType but keys
    ''' directly on ContentTypeID, so no join to WebContentType is needed. A type ID of zero or less
    ''' returns an empty list without querying.
    ''' </summary>
    Public Function GetWebContentIDsFromWebContentTypeID(ByVal WebContentTypeID As Integer,
                                                  ByVal WebContentFormat As WC_WebContent.Format) As List(Of Integer)
        Dim ObjectCollection As New List(Of Integer)
        Dim da As New WC_Data
        Try
            If WebContentTypeID > 0 Then
                Const SelectField As String = "ContentID"
                Dim SelectCommand As String = ""
                If WebContentFormat = WC_WebContent.Format.All Then
                    ' The single ID sits inside an IN list, which behaves as an equality test with
                    ' one value.
                    SelectCommand = "Select " & SelectField & " From WebContent Where ContentTypeID in (" & WebContentTypeID & ") and (Expires=0 or (Expires=1 and DateExpires > GetDate())) and (webcontent.Approved = 1 or webcontent.Approved=(select WebContent_RequireApproval from settings))"
                Else
                    SelectCommand = "Select " & SelectField & " From WebContent Where ContentTypeID in (" & WebContentTypeID & ") and ContentFormat='" & WebContentFormat.ToString & "' and (Expires=0 or (Expires=1 and DateExpires > GetDate())) and (webcontent.Approved = 1 or webcontent.Approved=(select WebContent_RequireApproval from settings))"
                End If
                da.OpenDataReader(SelectCommand, CommandType.Text)
                Do While da.DataReader.Read
                    ObjectCollection.Add(CType(da.DataReader.Item("ContentID"), Integer))
                Loop
                da.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Loads every row whose ContentFormat contains HTML anywhere, with no expiry or approval
    ''' filter. The LIKE pattern is broader than the exact match in UpdateWebContentHTML, so a
    ''' format such as 'XHTML' is listed here but refused there. The select list follows
    ''' IncludeContentFileInDataRetrieval.
    ''' </summary>
    Public Function GetAllHtmlWebContentList() As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            Dim SelectList As String = ""
            If IncludeContentFileInDataRetrieval = False Then
                SelectList = mstr_SelectListWithOutContentFile
            Else
                SelectList = mstr_SelectListAll
            End If
            Dim SelectCommand As String = "Select " & SelectList & " From WebContent Where ContentFormat Like '%HTML%'"
            da.OpenDataReader(SelectCommand, CommandType.Text)
            Do While da.DataReader.Read
                Dim obj As New WC_WebContent
                MapDataReaderToObject(da.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            da.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Works in two steps: collect the keys for the given type IDs, then hand them to
    ''' GetWebContentList for the full load, so IncludeContentFileInDataRetrieval applies. Unlike
    ''' the key-only finders above, no expiry or approval filter is applied. An empty type list
    ''' returns an empty list. Types with no content produce an empty key list, which
    ''' GetWebContentList also answers without a query.
    ''' </summary>
    Public Function GetWebContentListFromWebContentTypeIDs(ByVal WebContentTypeIDs As List(Of Integer)) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            If WebContentTypeIDs.Count > 0 Then
                Dim ContentIDs As New List(Of Integer)
                Dim SelectCommand As String = "Select ContentID From WebContent Where ContentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(WebContentTypeIDs) & ")"
                da.OpenDataReader(SelectCommand, CommandType.Text)
                Do While da.DataReader.Read
                    ' GetInt32(0) reads the first column directly, so ContentID must be an int
                    ' column.
                    ContentIDs.Add(da.DataReader.GetInt32(0))
                Loop
                ' The reader is closed before GetWebContentList runs, and that method opens its
                ' own WC_Data.
                da.CloseDataReader()
                ObjectCollection = GetWebContentList(ContentIDs)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Same two-step load as GetWebContentListFromWebContentTypeIDs, limited to rows whose
    ''' ContentFormat is exactly 'Image'.
    ''' </summary>
    Public Function GetWebContentImageListFromWebContentTypeIDs(ByVal WebContentTypeIDs As List(Of Integer)) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            If WebContentTypeIDs.Count > 0 Then
                Dim ContentIDs As New List(Of Integer)
                Dim SelectCommand As String = "Select ContentID From WebContent Where ContentFormat = 'Image' And ContentTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(WebContentTypeIDs) & ")"
                da.OpenDataReader(SelectCommand, CommandType.Text)
                Do While da.DataReader.Read
                    ContentIDs.Add(da.DataReader.GetInt32(0))
                Loop
                da.CloseDataReader()
                ObjectCollection = GetWebContentList(ContentIDs)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Wraps one type ID in a one-element list and reuses the list version. The list is never
    ''' empty, so the key query always runs, even for a type ID of 0.
    ''' </summary>
    Public Function GetWebContentListFromWebContentTypeID(ByVal WebContentTypeID As Integer) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            Dim WebContentTypeIDs As New List(Of Integer)
            WebContentTypeIDs.Add(WebContentTypeID)
            ObjectCollection = GetWebContentListFromWebContentTypeIDs(WebContentTypeIDs)
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Single-ID form of the image loader, which wraps the ID in a one-element list.
    ''' </summary>
    Public Function GetWebContentImageListFromWebContentTypeID(ByVal WebContentTypeID As Integer) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            Dim WebContentTypeIDs As New List(Of Integer)
            WebContentTypeIDs.Add(WebContentTypeID)
            ObjectCollection = GetWebContentImageListFromWebContentTypeIDs(WebContentTypeIDs)
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Returns up to TopN recent items for a user, each with ObjectSortValue1 set to its latest
    ''' activity time. Candidates come from two sources: content the user opened in sessions started
    ''' within the last 33 days with activity in the last 45 days, and content whose ChangedBy is
    ''' the user's name. Each source is capped at TopN, the union is grouped per item keeping the
    ''' latest date, and the newest TopN are returned. With TopN 5, up to 5 viewed rows and up to 5
    ''' edited rows merge, duplicates collapse, and at most 5 come back.
    ''' </summary>
    Public Function GetRecentWebContentList(ByVal UserNum As Integer,
                                            ByVal TopN As Integer) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        ' ValidateSQLExpression is switched off on this WC_Data only, before the multi-statement
        ' script below runs through it.
        da.ValidateSQLExpression = False
        Try
            Dim xml As System.Xml.Linq.XElement
            ' The SQL is held in the CDATA of an XML literal so it can span lines unescaped.
            ' xml.Value yields the raw text with the [[...]] markers still in place.
            xml = _
                <xml>
                                                       <![CDATA[
Declare @UserNum as int Set @UserNum = [[usernum]] 
; with tmp_Data as  
(
Select Distinct top [[topn]] ActivityDate, ContentID, ContentTitle, ContentType, ContentFormat 
From WC_Session Inner Join WC_Session_Activity ON WC_Session.SessionID = WC_Session_Activity.SessionID Inner Join WebContent On WebContent.ContentID = WC_Session_Activity.UniqueIDValue And WC_Session.UserNum = @UserNum And WC_Session.StartDate >= DateAdd(Day, -33, GetDate()) And ActivityDate >= DateAdd(Day, -45, GetDate()) And UniqueIDName = 'ContentID' Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID

UNION ALL

Select Distinct top [[topn]] DateChanged as ActivityDate, ContentID, ContentTitle, ContentType, ContentFormat From WebContent Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID  Where ChangedBy = [[changedby]] Order By DateChanged DESC

)

Select Distinct top [[topn]] Max(ActivityDate) as ActivityDate, ContentID, ContentTitle, ContentType, ContentFormat From tmp_Data Group By ContentID, ContentTitle, ContentType, COntentFormat Order By ActivityDate DESC
                                                   ]]>
                </xml>
            ' The markers are filled by plain string replacement. TopN and UserNum go in as
            ' digits. The user's name comes from WC_UserManager.GetUserName and passes through
            ' GetStringSQLValue, so it lands as a quoted SQL value. Every [[topn]] is replaced,
            ' including all three TOP clauses.
            Dim SelectCommand As String = xml.Value.Replace("[[topn]]", TopN.ToString).Replace("[[changedby]]", WC_Data.GetStringSQLValue(WC_UserManager.GetUserName(UserNum))).Replace("[[usernum]]", UserNum.ToString)
            da.OpenDataReader(SelectCommand, CommandType.Text)
            Do While da.DataReader.Read
                Dim obj As New WC_WebContent
                ' Only ContentID, ContentTitle, ContentType and ContentFormat are selected, so
                ' MapDataReaderToObject fills just those and leaves the other properties at their
                ' defaults.
                MapDataReaderToObject(da.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ' ActivityDate is not a WC_WebContent column, so it is copied separately into
                ' ObjectSortValue1 for callers to sort or display by.
                obj.ObjectSortValue1 = CDate(da.DataReader.Item("ActivityDate"))
                ObjectCollection.Add(obj)
            Loop
            da.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Keyword lookup for quick search, returning four-column objects ordered by title. An
    ''' all-digit keyword is treated as a key, so '125' matches ContentID 125 only. Any other
    ''' keyword matches titles or type names that start with it, so 'News' finds 'Newsletter'.
    ''' Single quotes are doubled, so O'Brien becomes O''Brien inside the literal.
    ''' </summary>
    Public Function GetWebContentKeywordQuickSearch(ByVal Keyword As String) As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            Dim whereClause As String = ""
            If WC_TextUtilities.IsOnlyNumericCharacters(Keyword) Then
                whereClause = " ContentID = " & WC_TextUtilities.RemoveNonNumericCharacters(Keyword)
            Else
                whereClause = " ContentTitle Like '" & Keyword.Replace("'", "''") & "%' or ContentType Like  '" & Keyword.Replace("'", "''") & "%' "
            End If
            whereClause = " Where " & whereClause
            ' The inner join to WebContentType supplies ContentType for both the filter and the
            ' mapped object. Items whose ContentTypeID has no type row are not found.
            Dim SelectCommand As String = "Select ContentID, ContentTitle, ContentType, ContentFormat From WebContent Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID " & whereClause & " Order By ContentTitle "
            da.OpenDataReader(SelectCommand, CommandType.Text)
            Do While da.DataReader.Read
                Dim obj As New WC_WebContent
                MapDataReaderToObject(da.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            da.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function
    ''' <summary>
    ''' Lists every Image-format item with its type name, ordered by title, without expiry or
    ''' approval filters. Like the quick search, it fills only four columns, and the inner join
    ''' drops items that have no type row.
    ''' </summary>
    Public Function GetWebContentImages() As List(Of WC_WebContent)
        Dim ObjectCollection As New List(Of WC_WebContent)
        Dim da As New WC_Data
        Try
            Dim SelectCommand As String = "Select ContentID, ContentTitle, ContentType, ContentFormat From WebContent Inner Join WebContentType on WebContent.ContentTypeID = WebContentType.ContentTypeID Where ContentFormat = 'Image' Order By ContentTitle "
            da.OpenDataReader(SelectCommand, CommandType.Text)
            Do While da.DataReader.Read
                Dim obj As New WC_WebContent
                MapDataReaderToObject(da.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ObjectCollection.Add(obj)
            Loop
            da.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            da.Dispose()
        End Try
        Return ObjectCollection
    End Function

    ''' <summary>
    ''' Loads one item's ContentId, HTML, ContentFormat and PageTitle from another customer's
    ''' database, found through WC_AppManager_CustomerManager by the fixed customer ID below. If
    ''' that customer is not found or has no positive ID, a new empty WC_WebContent is returned
    ''' without querying. There is no Catch, so database errors reach the caller after the WC_Data
    ''' is disposed.
    ''' </summary>
    Public Shared Function LoadMinimalWebContentFromHelpContentDatabase(ByVal HelpWebContentId As Integer) As WC_WebContent
        Const BelbenixHelpCustomerID = 754
        Dim theContent As New WC_WebContent()
        Dim cm As New WC_AppManager_CustomerManager
        Dim customer = cm.GetCustomer(BelbenixHelpCustomerID)
        If customer Is Nothing OrElse customer.CustomerID <= 0 Then
            Return theContent
        End If


        ' The internal-network connection string is the default. It is swapped for
        ' ConnectionString only while serving a request whose host is one of the two local names
        ' below. Outside an HTTP request, HttpContext.Current is Nothing and the internal string
        ' is kept.
        Dim connectionstring = customer.ConnectionString_InternalNetwork

        If Not HttpContext.Current Is Nothing Then
            ' The host is lower-cased so the comparison ignores case.
            Dim domainName = HttpContext.Current.Request.Url.Host.ToLower()
            If domainName = "localhost" OrElse domainName = "localhost.intranet.example" Then
                connectionstring = customer.ConnectionString
            End If
        End If
        ' WC_Data is given the chosen connection string explicitly instead of being built with no
        ' arguments as elsewhere in the class.
        Dim da As New WC_Data(connectionstring)
        Try

            ' This is the only query in the class sent with a bound parameter, and the ID is bound
            ' as BigInt.
            da.AddParameterToSQLCommand("@ContentId", SqlDbType.BigInt)
            da.SetSQLCommandParameterValue("@ContentId", HelpWebContentId)

            da.OpenDataReader("SELECT ContentId, HTML, ContentFormat, PageTitle from webcontent where ContentId = @ContentId", CommandType.Text)
            ' If several rows came back, each would be mapped into the same object and the last
            ' would win. With no rows, theContent stays as newly constructed.
            Do While da.DataReader.Read
                MapDataReaderToObject(da.DataReader, theContent)
                theContent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
            da.CloseDataReader()
        Finally
            da.Dispose()
        End Try
        Return theContent
    End Function


    ''' <summary>
    ''' Copies each known column into obj only when the reader has it, so callers can select any
    ''' subset of columns and the rest of obj keeps its prior values. Values come through
    ''' WC_Data.GetDataReaderItemValue and are assigned using Visual Basic's implicit conversion to
    ''' each property's type. ContentType comes from the WebContentType join and is present only in
    ''' queries that select it.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_WebContent)
        If WC_Data.DataReaderHasColumn("ContentID", DataReader) = True Then
            obj.ContentID = WC_Data.GetDataReaderItemValue("ContentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentTitle", DataReader) = True Then
            obj.ContentTitle = WC_Data.GetDataReaderItemValue("ContentTitle", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentDescr", DataReader) = True Then
            obj.ContentDescr = WC_Data.GetDataReaderItemValue("ContentDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentFormat", DataReader) = True Then
            obj.ContentFormat = WC_Data.GetDataReaderItemValue("ContentFormat", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("FileType", DataReader) = True Then
            obj.FileType = WC_Data.GetDataReaderItemValue("FileType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentTypeID", DataReader) = True Then
            obj.ContentTypeID = WC_Data.GetDataReaderItemValue("ContentTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("HTML", DataReader) = True Then
            obj.HTML = WC_Data.GetDataReaderItemValue("HTML", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ReferralType", DataReader) = True Then
            obj.ReferralType = WC_Data.GetDataReaderItemValue("ReferralType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then
            obj.Expires = WC_Data.GetDataReaderItemValue("Expires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateExpires", DataReader) = True Then
            obj.DateExpires = WC_Data.GetDataReaderItemValue("DateExpires", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Approved", DataReader) = True Then
            obj.Approved = WC_Data.GetDataReaderItemValue("Approved", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ApprovedBy", DataReader) = True Then
            obj.ApprovedBy = WC_Data.GetDataReaderItemValue("ApprovedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ApprovedDate", DataReader) = True Then
            obj.ApprovedDate = WC_Data.GetDataReaderItemValue("ApprovedDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RestrictForMembersOnly", DataReader) = True Then
            obj.RestrictForMembersOnly = WC_Data.GetDataReaderItemValue("RestrictForMembersOnly", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RestrictForAffiliations", DataReader) = True Then
            obj.RestrictForAffiliations = WC_Data.GetDataReaderItemValue("RestrictForAffiliations", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MenuText", DataReader) = True Then
            obj.MenuText = WC_Data.GetDataReaderItemValue("MenuText", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MetaKeywords", DataReader) = True Then
            obj.MetaKeywords = WC_Data.GetDataReaderItemValue("MetaKeywords", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("MetaDescription", DataReader) = True Then
            obj.MetaDescription = WC_Data.GetDataReaderItemValue("MetaDescription", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PageTitle", DataReader) = True Then
            obj.PageTitle = WC_Data.GetDataReaderItemValue("PageTitle", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentDate", DataReader) = True Then
            obj.ContentDate = WC_Data.GetDataReaderItemValue("ContentDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RestrictedMessage", DataReader) = True Then
            obj.RestrictedMessage = WC_Data.GetDataReaderItemValue("RestrictedMessage", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ShowRestrictedAsTeaser", DataReader) = True Then
            obj.ShowRestrictedAsTeaser = WC_Data.GetDataReaderItemValue("ShowRestrictedAsTeaser", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ReportDirectExport", DataReader) = True Then
            obj.ReportDirectExport = WC_Data.GetDataReaderItemValue("ReportDirectExport", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ReportDirectExportType", DataReader) = True Then
            obj.ReportDirectExportType = WC_Data.GetDataReaderItemValue("ReportDirectExportType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("NotifyEmail", DataReader) = True Then
            obj.NotifyEmail = WC_Data.GetDataReaderItemValue("NotifyEmail", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Internal", DataReader) = True Then
            obj.Internal = WC_Data.GetDataReaderItemValue("Internal", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then
            obj.StartDate = WC_Data.GetDataReaderItemValue("StartDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SQL", DataReader) = True Then
            obj.SQL = WC_Data.GetDataReaderItemValue("SQL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SQLDirectExportType", DataReader) = True Then
            obj.SQLDirectExportType = WC_Data.GetDataReaderItemValue("SQLDirectExportType", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RoleID", DataReader) = True Then
            obj.RoleID = WC_Data.GetDataReaderItemValue("RoleID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ContentType", DataReader) = True Then
            obj.ContentType = WC_Data.GetDataReaderItemValue("ContentType", DataReader)
        End If

        ' URL is always derived from ContentID after mapping. When the row had no ContentID
        ' column, it uses whatever obj already held.
        obj.URL = GetWebContentWebPageURL(obj.ContentID)
        ' ContentFormat is compared trimmed and lower-cased, so 'Image' and ' IMAGE ' both get an
        ' img tag. The tag's src is the same page URL, and its alt is ContentTitle as stored,
        ' placed between single quotes.
        If obj.ContentFormat.ToLower.Trim = "image" Then
            obj.HTMLImageTag = "<img src='" & GetWebContentWebPageURL(obj.ContentID) & "' alt='" & obj.ContentTitle & "' />"
        End If
    End Sub
    ''' <summary>
    ''' Builds the absolute page URL for an item from the application's full external directory path
    ''' plus the web content page, with contentid appended through WC_QueryStringHelper.
    ''' GetContentIDFromWebContentURL reads the same parameter back. The return type is Object.
    ''' </summary>
    Public Shared Function GetWebContentWebPageURL(ByVal ContentID As Integer) As Object
        Return WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebsiteFullPathToExternalDirectory & "/wcpages/wcwebcontent/webcontentpage.aspx", "contentid", ContentID)
    End Function
    ''' <summary>
    ''' Same page and contentid parameter as GetWebContentWebPageURL, but built on
    ''' WebsiteRootRelativePathToExternalDirectory instead of the full path.
    ''' </summary>
    Public Shared Function GetWebContentRootRelativeWebPageURL(ByVal ContentID As Integer) As Object
        Return WC_QueryStringHelper.AppendQueryStringParameterToURL(WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToExternalDirectory & "/wcpages/wcwebcontent/webcontentpage.aspx", "contentid", ContentID)
    End Function
    ''' <summary>
    ''' Writes an item's stored file into FolderPath and returns the full path written. RoleID on
    ''' the row restricts access: 0 lets any role open it, otherwise UserRoleID must equal it. For
    ''' example, row RoleID 3 with UserRoleID 5 throws, while row RoleID 0 opens for everyone. The
    ''' file name is FileNameWithoutExtension with FileType appended as stored, with nothing
    ''' between, joined to FolderPath by a backslash.
    ''' </summary>
    Public Shared Function OpenWebContentDocumentLocally(ByVal ContentID As Integer,
                                                         ByVal UserRoleID As Integer,
                                                         ByVal FolderPath As String,
                                                         ByVal FileNameWithoutExtension As String) As String
        Dim RetVal As String = ""
        Try
            Dim da As New WC_Data
            Dim FileType As String = ""
            Dim RoleID As Integer = 0
            ' FileType is read with GetString and RoleID with GetInt32, so neither column may be
            ' NULL for this row. If no row matches, both keep their initial values, '' and 0, and
            ' the role check passes.
            da.OpenDataReader("Select FileType, RoleID From WebContent Where ContentID = " & ContentID.ToString, CommandType.Text)
            Do While da.DataReader.Read
                FileType = da.DataReader.GetString(0)
                RoleID = da.DataReader.GetInt32(1)
            Loop
            da.CloseDataReader()
            If RoleID > 0 AndAlso UserRoleID <> RoleID Then Throw New Exception("The current user role (RoleID " & UserRoleID.ToString & ") does not have rights to view this content.")
            Dim FileName As String = FileNameWithoutExtension & FileType
            RetVal = FolderPath & "\" & FileName
            ' The raised timeout applies to the ContentFile fetch that follows, which is the query
            ' returning the file bytes.
            da.SetCommandTimeout(240)
            Dim oFileData As Object = da.ExecuteScalarCommand("Select ContentFile From WebContent Where ContentID = " & ContentID.ToString, WC_Data.ExpectedType.ImageType)
            ' Any result other than a byte array ends in the 'File has no data' exception, and
            ' nothing is written.
            If TypeOf oFileData Is Byte() Then
                Dim data As Byte() = CType(oFileData, Byte())
                ' FileMode.Create overwrites an existing file of the same name.
                ' FileShare.ReadWrite lets other handles open the file while it is being written.
                Dim fs As New System.IO.FileStream(RetVal, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
                fs.Write(data, 0, data.Length)
                fs.Close()
            Else
                Throw New Exception("File has no data")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Reverses GetWebContentWebPageURL by reading the contentid query parameter as a number. What
    ''' comes back when the parameter is absent is decided by GetQueryStringParameterValueIfExists.
    ''' </summary>
    Public Shared Function GetContentIDFromWebContentURL(ByVal URL As String) As Integer
        Return WC_QueryStringHelper.GetQueryStringParameterValueIfExists("contentid", WC_QueryStringHelper.ExpectedType.NumberType, URL)
    End Function
    ''' <summary>
    ''' Triggers a directory page cache clear for the item's profile when the item belongs to a
    ''' profile and its content type name contains 'logo' or 'listing' in any case. For example,
    ''' ProfileID 12 with type 'Company Logo' clears the cache for profile 12, while ProfileID 0 or
    ''' type 'News' does nothing.
    ''' </summary>
    Public Sub ClearDirectoryCacheIfNecessaryForWebContentRecord(ByVal ContentID As Integer)
        ' Find out if a ContentType is associated with a profile or departmentlist
        Dim ProfileID As Integer = 0
        Dim WebContentTypeID As Integer = 0
        Dim da As New WC_Data
        Dim SQL As String = "Select ContentTypeID, ProfileID From WebContent Where ContentID = " & ContentID.ToString
        da.OpenDataReader(SQL, CommandType.Text)
        Do While da.DataReader.Read
            ' A NULL ProfileID comes back as DBNull, whose ToString is empty, so ProfileID stays 0
            ' and no cache clear follows.
            Dim ProfileObject As Object = da.DataReader.Item("ProfileID")
            If ProfileObject IsNot Nothing AndAlso ProfileObject.ToString <> "" Then
                ProfileID = ProfileObject.ToString()
            End If
            WebContentTypeID = da.DataReader.Item("ContentTypeID")
        Loop
        da.CloseDataReader()
        ' Both keys must be positive. This also covers the case where no row matched and both
        ' stayed 0.
        If ProfileID > 0 AndAlso WebContentTypeID > 0 Then
            Dim SelectCommand As String = "Select Top 1 ContentType From WebContentType Where ContentTypeID = " & WebContentTypeID.ToString
            Dim ContentType As String = da.ExecuteScalarCommand(SelectCommand, WC_Data.ExpectedType.StringType).ToString
            ' 'logo' and 'listing' are matched as substrings after lower-casing and trimming, so
            ' 'Listings Page' qualifies.
            If ContentType IsNot Nothing AndAlso (ContentType.ToLower.Trim.Contains("logo") Or ContentType.ToLower.Trim.Contains("listing")) Then
                ' The current thread is held for one second before the clear is requested.
                System.Threading.Thread.Sleep(1000)
                Dim dm As New WC_DirectoryManager
                ' The clear method takes a list, so the single profile is wrapped with
                ' ConvertIntegerToListOfInteger.
                dm.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(ProfileID))
            End If
        End If
        da.Dispose()
    End Sub
End Class
