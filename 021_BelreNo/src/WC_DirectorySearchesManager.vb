''' <summary>
''' Stores directory search records in the DirectorySearches table and reads them back. Insert,
''' Update and Delete build SQL text from an object's fields, formatted through WC_Data helpers.
''' They run it either on a caller-supplied connection and transaction or on their own. Save drives
''' those three for a list inside one ReadUncommitted transaction, picking the call from each
''' object's collection state. RecordSearchLog builds one row per listing for a single search and
''' hands the batch to Save. GetDirectorySearchesList and MapDataReaderToObject rebuild objects from
''' selected rows.
''' </summary>
Public Class WC_DirectorySearchesManager

#Region " Class "
    Public Sub New()
    End Sub
#End Region

#Region " CRUD "
    ''' <summary>
    ''' Inserts one search row and assigns the value returned by ExecuteInsertCommand to obj.ID;
    ''' Update and Delete later use that ID as their only row filter.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_DirectorySearches, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The thirteen columns and the thirteen VALUES entries are matched by position, so
            ' adding or reordering a field means changing both lists. Strings, dates and booleans
            ' are formatted by WC_Data, and integers are written as plain text.
            Dim SQLInsertCommand As String = "Insert Into " & _
                                                "DirectorySearches(SearchGroupID, " & _
                                                           "SearchedFor, " & _
                                                           "Result, " & _
                                                           "CategoryID, " & _
                                                           "SubCategoryID, " & _
                                                           "SearchDate, " & _
                                                           "MembersOnly, " & _
                                                           "Source, " & _
                                                           "IPAddress, " & _
                                                           "ReferringURL, " & _
                                                           "EntityID, " & _
                                                           "ListingID, " & _
                                                           "SearchGroupGUID)" & _
                                            "VALUES(" & obj.SearchGroupID.ToString & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.SearchedFor) & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.Result) & ", " & _
                                                    obj.CategoryID.ToString & ", " & _
                                                    obj.SubCategoryID.ToString & ", " & _
                                                    WC_Data.GetDateSQLValue(obj.SearchDate) & ", " & _
                                                    WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.Source) & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.IPAddress) & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.ReferringURL) & ", " & _
                                                    obj.EntityID.ToString & ", " & _
                                                    obj.ListingID.ToString & ", " & _
                                                    WC_Data.GetStringSQLValue(obj.SearchGroupGUID) & ")"
            Dim db As New WC_Data("")
            ' Only the connection decides the branch: a supplied connection is used with whatever
            ' transaction came with it. Otherwise WC_Data gets Nothing for both and runs without
            ' the caller's transaction.
            If TransactionConnection IsNot Nothing Then
                obj.ID = db.ExecuteInsertCommand(SQLInsertCommand, TransactionConnection, TransactionObject)
            Else
                obj.ID = db.ExecuteInsertCommand(SQLInsertCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites all thirteen data columns of the row matching obj.ID, so every field must hold
    ''' its intended value before the call, not only the changed ones.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_DirectorySearches, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The single Where clause on ID means an ID that matches no row updates nothing.
            Dim SQLUpdateCommand As String = "Update " & _
                                                "DirectorySearches " & _
                                             "Set SearchGroupID = " & obj.SearchGroupID.ToString & ", " & _
                                                 "SearchedFor = " & WC_Data.GetStringSQLValue(obj.SearchedFor) & ", " & _
                                                 "Result = " & WC_Data.GetStringSQLValue(obj.Result) & ", " & _
                                                 "CategoryID = " & obj.CategoryID.ToString & ", " & _
                                                 "SubCategoryID = " & obj.SubCategoryID.ToString & ", " & _
                                                 "SearchDate = " & WC_Data.GetDateSQLValue(obj.SearchDate) & ", " & _
                                                 "MembersOnly = " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & _
                                                 "Source = " & WC_Data.GetStringSQLValue(obj.Source) & ", " & _
                                                 "IPAddress = " & WC_Data.GetStringSQLValue(obj.IPAddress) & ", " & _
                                                 "ReferringURL = " & WC_Data.GetStringSQLValue(obj.ReferringURL) & ", " & _
                                                 "EntityID = " & obj.EntityID.ToString & ", " & _
                                                 "ListingID = " & obj.ListingID.ToString & ", " & _
                                                 "SearchGroupGUID = " & WC_Data.GetStringSQLValue(obj.SearchGroupGUID) & _
                                            " Where " & _
                                                "ID = " & obj.ID.ToString

            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteUpdateCommand(SQLUpdateCommand, TransactionConnection, TransactionObject)
            Else
                db.ExecuteUpdateCommand(SQLUpdateCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by obj.ID alone; the object's other fields and its collection state are not read.
    ''' </summary>
    Public Sub Delete(ByVal obj As TeltaTia.WC_DirectorySearches, _
                      Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, _
                      Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim SQLDeleteCommand As String = "Delete From DirectorySearches Where ID = " & obj.ID.ToString
            Dim db As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                db.ExecuteDeleteCommand(SQLDeleteCommand, TransactionConnection, TransactionObject)
            Else
                db.ExecuteDeleteCommand(SQLDeleteCommand, Nothing, Nothing)
            End If
            db.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Saves the whole list in one transaction opened on a single connection, which is passed to
    ''' every Insert, Update and Delete call.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of TeltaTia.WC_DirectorySearches))
        Dim db As New WC_Data("")
        db.Connection.Open()
        ' ReadUncommitted applies to reads made inside this transaction.
        Dim SQLTransaction As SqlClient.SqlTransaction = db.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As TeltaTia.WC_DirectorySearches In objCollection
                ' An ID of 0 forces Added, whatever state was set. For example, an unsaved row
                ' marked Modified is inserted rather than updated.
                If obj.ID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Objects in the Unchanged state fall through every case and send no SQL.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, db.Connection, SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, db.Connection, SQLTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, db.Connection, SQLTransaction)
                End Select
            Next
            ' The commit comes before the state reset, so on failure the objects keep the states
            ' they had during the loop.
            SQLTransaction.Commit()
            ' After commit every object, including removed ones, is marked Unchanged, so saving
            ' the same list again sends no SQL for them.
            For Each obj As TeltaTia.WC_DirectorySearches In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
            ' Finally still runs after this Return, disposing the connection on the success path.
            Return
        Catch ex As Exception
            ' Both statement failures and a failed commit reach this handler along with the open
            ' transaction.
            WC_SQLTransaction.RollBackTransaction(SQLTransaction, ex)
        Finally
            db.Dispose()
        End Try
    End Sub
#End Region

#Region " Get By "

    ''' <summary>
    ''' Loads every row whose ID is in the list through one IN query. The result holds one object
    ''' per matching row, with no entry for missing IDs.
    ''' </summary>
    Public Function GetDirectorySearchesList(ByVal IDs As List(Of Integer)) As List(Of TeltaTia.WC_DirectorySearches)
        Dim List As List(Of TeltaTia.WC_DirectorySearches) = New List(Of TeltaTia.WC_DirectorySearches)
        Dim db As New WC_Data("")
        Try
            Dim SQLselectCommand As String = "Select * From DirectorySearches Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"

            db.OpenDataReader(SQLselectCommand, CommandType.Text, Nothing)
            While db.DataReader.Read
                Dim ObjectFromDB As New TeltaTia.WC_DirectorySearches
                MapDataReaderToObject(db.DataReader(), ObjectFromDB)
                ' Called only after all columns are mapped, so it works from the values just read.
                ObjectFromDB.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                List.Add(ObjectFromDB)
            End While
            db.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            db.Dispose()
        End Try
        Return List
    End Function

#End Region

#Region " Helper Functions "

    ''' <summary>
    ''' Copies only the columns the reader contains, so a SELECT listing fewer columns leaves the
    ''' remaining properties unchanged. Being Shared, it can fill an object from any reader
    ''' positioned on a row.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As TeltaTia.WC_DirectorySearches)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("SearchGroupID", DataReader) = True Then obj.SearchGroupID = WC_Data.GetDataReaderItemValue("SearchGroupID", DataReader)
        If WC_Data.DataReaderHasColumn("SearchedFor", DataReader) = True Then obj.SearchedFor = WC_Data.GetDataReaderItemValue("SearchedFor", DataReader)
        If WC_Data.DataReaderHasColumn("Result", DataReader) = True Then obj.Result = WC_Data.GetDataReaderItemValue("Result", DataReader)
        If WC_Data.DataReaderHasColumn("CategoryID", DataReader) = True Then obj.CategoryID = WC_Data.GetDataReaderItemValue("CategoryID", DataReader)
        If WC_Data.DataReaderHasColumn("SubCategoryID", DataReader) = True Then obj.SubCategoryID = WC_Data.GetDataReaderItemValue("SubCategoryID", DataReader)
        If WC_Data.DataReaderHasColumn("SearchDate", DataReader) = True Then obj.SearchDate = WC_Data.GetDataReaderItemValue("SearchDate", DataReader)
        If WC_Data.DataReaderHasColumn("MembersOnly", DataReader) = True Then obj.MembersOnly = WC_Data.GetDataReaderItemValue("MembersOnly", DataReader)
        If WC_Data.DataReaderHasColumn("Source", DataReader) = True Then obj.Source = WC_Data.GetDataReaderItemValue("Source", DataReader)
        If WC_Data.DataReaderHasColumn("IPAddress", DataReader) = True Then obj.IPAddress = WC_Data.GetDataReaderItemValue("IPAddress", DataReader)
        If WC_Data.DataReaderHasColumn("ReferringURL", DataReader) = True Then obj.ReferringURL = WC_Data.GetDataReaderItemValue("ReferringURL", DataReader)
        If WC_Data.DataReaderHasColumn("EntityID", DataReader) = True Then obj.EntityID = WC_Data.GetDataReaderItemValue("EntityID", DataReader)
        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then obj.ListingID = WC_Data.GetDataReaderItemValue("ListingID", DataReader)
        If WC_Data.DataReaderHasColumn("SearchGroupGUID", DataReader) = True Then obj.SearchGroupGUID = WC_Data.GetDataReaderItemValue("SearchGroupGUID", DataReader)
    End Sub


    ''' <summary>
    ''' Records one search as a group of rows, one for each listing ID parsed from ListingIDsCSV,
    ''' all sharing the search terms, GUID and timestamp. For example, input that parses to IDs 12
    ''' and 40 yields two rows with those ListingIDs, each with Result "S".
    ''' </summary>
    Public Sub RecordSearchLog(ByVal ListingIDsCSV As String, ByVal SearchTerms As String, Optional ByVal EntityID As Integer = 0)
        Try

            'if no searchterms return and don't record anything
            If SearchTerms = "" Then Exit Sub

            ' SearchGroupID stays 0 on every row; the rows of one call are tied together by the
            ' new GUID instead.
            Dim SearchGroupID As Integer = 0
            Dim SearchGroupGUID As String = Guid.NewGuid.ToString()
            ' Taken once before the loop, so every row of the group carries the same timestamp
            ' text, in the current culture's default date format.
            Dim SearchDate As String = Date.Now.ToString()

            Dim Result As String = ""
            Dim SearchLog = New List(Of TeltaTia.WC_DirectorySearches)
            ' If the CSV yields no IDs, Save receives an empty list and commits a transaction that
            ' writes nothing.
            For Each ListingID As Integer In WC_ListHelper.ConvertCSVToListOfInteger(ListingIDsCSV, False)
                Dim obj As New TeltaTia.WC_DirectorySearches
                obj.EntityID = EntityID
                ' IPAddress, MembersOnly, Source, CategoryID and SubCategoryID are fixed values
                ' here, not read from the request.
                obj.IPAddress = "0.0.0.0"
                obj.MembersOnly = False
                ' HttpContext.Current is Nothing outside a web request, and UrlReferrer is Nothing
                ' when the request has no referrer, so both checks guard the inner assignment.
                If System.Web.HttpContext.Current IsNot Nothing Then
                    If System.Web.HttpContext.Current.Request.UrlReferrer IsNot Nothing Then
                        obj.ReferringURL = ""
                    End If
                End If
                obj.SearchDate = SearchDate
                obj.SearchedFor = SearchTerms
                obj.SearchGroupID = SearchGroupID
                obj.SearchGroupGUID = SearchGroupGUID
                obj.Source = "Web"
                Result = "S"
                obj.ListingID = ListingID
                obj.Result = Result
                obj.CategoryID = 0
                obj.SubCategoryID = 0
                SearchLog.Add(obj)
            Next
            ' Every object built above has ID 0, so Save inserts all of them in one transaction.
            Dim dsm As BelreNo.WC_DirectorySearchesManager = New BelreNo.WC_DirectorySearchesManager()
            dsm.Save(SearchLog)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
