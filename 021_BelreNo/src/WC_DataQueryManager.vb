' Stores, loads and deletes saved data query definitions in the DataQuery table. It also turns a
' definition's select, filter and sort field lists into executable SQL text, and round-trips
' definitions through XML. Save walks a list and sends each item to Insert, Update or Delete on
' one shared connection and transaction; Update regenerates the SQL and XMLDefinition columns
' before writing. Every loader selects DataQuery rows plus a derived JobID column and passes each
' row through MapDataReaderToObject, which can also fetch the related job and user when the two
' mapping flags are set. GetSQLForDataQuery builds the SQL for non-raw queries, and the shared
' helpers wrap it together with the XML routines.
Imports System.Text
Imports System.Data.SqlClient
Imports WelviNo.WC_DataStructureBase
Imports WelviNo.WC_DataStructureBase.WC_ObjectCollectionState
Imports System.IO

''' <summary>
''' Manager for DataQuery rows. The ConnectionString it hands to the job and user managers comes
''' from WC_DataManagerBase, while its own WC_Data objects are created without being given one.
''' </summary>
Public Class WC_DataQueryManager
    Inherits WC_DataManagerBase
    Private mbol_IncludeJobInfoInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, MapDataReaderToObject makes one extra job lookup for each mapped row whose JobID
    ''' is above zero and fills obj.Job. With the default False, only JobID is set.
    ''' </summary>
    Public Property IncludeJobInfoInDataMapping() As Boolean
        Get
            Return mbol_IncludeJobInfoInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeJobInfoInDataMapping = value
        End Set
    End Property
    Private mbol_IncludeUserInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, MapDataReaderToObject looks up the owning user for each mapped row with UserNum
    ''' above zero and fills obj.User, costing one extra query per row. The default False skips it.
    ''' </summary>
    Public Property IncludeUserInDataMapping() As Boolean
        Get
            Return mbol_IncludeUserInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeUserInDataMapping = value
        End Set
    End Property

#Region " Add, Update, Delete "

    ''' <summary>
    ''' Writes a new DataQuery row and stores the generated ID on obj. The audit fields are stamped
    ''' here, overwriting anything the caller set, and ChangedBy comes from the running
    ''' application's user name. Name, Descr and ChangedBy are passed to GetStringSQLValue with 150,
    ''' 500 and 50 as length arguments, the same values the Update statement uses.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_DataQuery,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateCreated = Date.Now().ToString
        obj.DateChanged = Date.Now().ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            Dim strSQL As String = "Insert Into DataQuery(" &
            "UserNum, Name, Descr, SQL, DateCreated, DateChanged, " &
            "ChangedBy, XMLDefinition, IsRawSQL)" &
            "VALUES(" &
            obj.UserNum.ToString & ", " &
            WC_Data.GetStringSQLValue(obj.Name, 150) & ", " &
            WC_Data.GetStringSQLValue(obj.Descr, 500) & ", " &
            WC_Data.GetStringSQLValue(obj.SQL) & ", " &
            WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " &
            WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
            WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " &
            WC_Data.GetStringSQLValue(obj.XMLDefinition) & ", " &
            WC_Data.GetBooleanSQLValue(obj.IsRawSQL) &
            ")"

            Dim objData As New WC_Data
            ' Only the transactional path follows the insert with GetSQL and Update. A call
            ' without a connection stores SQL and XMLDefinition exactly as they were on obj.
            If Not TransactionConnection Is Nothing Then
                obj.ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
                ' Update re-stamps DateChanged and ChangedBy and rebuilds SQL and XMLDefinition,
                ' so the XML it writes serializes the object with the ID just returned by the
                ' insert. Both statements run inside the caller's transaction.
                obj.SQL = GetSQL(obj)    'create SQL after inserting DataQuery so we can add actual DataQueryID.
                Update(obj, TransactionConnection, TransactionObject)
            Else
                obj.ID = objData.ExecuteInsertCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column except DateCreated for the row matching obj.ID. Before building the
    ''' statement it refreshes DateChanged and ChangedBy and recomputes SQL and XMLDefinition from
    ''' obj's current field lists, so values the caller put in those four properties are replaced.
    ''' An ID with no stored row gives a statement that matches nothing.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_DataQuery,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        obj.DateChanged = Date.Now().ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' GetSQL also writes the generated text into obj.SQL when IsRawSQL is False. For raw
        ' queries it returns obj.SQL unchanged.
        obj.SQL = GetSQL(obj)
        obj.XMLDefinition = GetXMLDefinition(obj)

        Try
            Dim strSQL As String = "Update DataQuery Set " &
             "UserNum = " & obj.UserNum.ToString & ", " &
             "Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", " &
             "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 500) & ", " &
             "SQL = " & WC_Data.GetStringSQLValue(obj.SQL) & ", " &
             "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " &
             "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy, 50) & ", " &
             "XMLDefinition = " & WC_Data.GetStringSQLValue(obj.XMLDefinition) & ", " &
             "IsRawSQL = " & WC_Data.GetBooleanSQLValue(obj.IsRawSQL) &
             " Where ID = " & obj.ID.ToString

            Dim objData As New WC_Data
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQL)
            End If
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the DataQuery row, then any job linked to it. The job deletions go through
    ''' WC_JobManager objects that receive only ConnectionString, not TransactionConnection or
    ''' TransactionObject, so they are not handed the Save transaction.
    ''' </summary>
    Public Sub Delete(ByVal obj As TeltaTia.WC_DataQuery,
                      Optional ByVal TransactionConnection As SqlConnection = Nothing,
                      Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From DataQuery Where ID = " & obj.ID.ToString
            Dim objData As New WC_Data

            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQL)
            End If
            objData.Dispose()

            ' An attached Job object with a positive JobID is converted to the WC_Job type that
            ' WC_JobManager.Delete takes.
            If obj.Job IsNot Nothing _
                AndAlso obj.Job.JobID > 0 Then
                Dim objJB As New WC_JobManager
                objJB.ConnectionString = ConnectionString
                objJB.Delete(WC_DataModelBridge.ConvertTo(Of WC_Job)(obj.Job))
            End If

            ' JobID is filled by the loaders' Jobs subquery. A query loaded without a Job object
            ' therefore still has its job fetched by ID and deleted here.
            If obj.JobID > 0 Then
                Dim objJB2 As New WC_JobManager
                objJB2.ConnectionString = ConnectionString
                Dim objJob = objJB2.GetJob(obj.JobID)
                objJB2.Delete(objJob)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a list of pending changes in one transaction on a connection opened here. Items are
    ''' dispatched by ObjectCollectionState, and states other than Added, Modified and Removed are
    ''' skipped. On any exception, the transaction and the exception go to
    ''' WC_SQLTransaction.RollBackTransaction, and the connection is disposed in Finally either way.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of TeltaTia.WC_DataQuery))
        Dim objData As New WC_Data
        objData.Connection.Open()
        ' The connection must be open before BeginTransaction. Insert, Update and Delete all
        ' receive this connection and transaction, so they take their transactional branches.
        ' ReadUncommitted lets reads in this transaction see rows other sessions have not
        ' committed.
        Dim transaction As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As TeltaTia.WC_DataQuery In objCollection
                ' An ID of zero means the row was never inserted, so the item is treated as Added
                ' whatever state it carried. A new item marked Removed is therefore inserted
                ' rather than skipped.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_ObjectCollectionState.Added
                End If

                Select Case obj.ObjectCollectionState

                    Case WC_ObjectCollectionState.Added
                        Insert(obj, objData.Connection, transaction)

                    Case WC_ObjectCollectionState.Modified
                        Update(obj, objData.Connection, transaction)

                    Case WC_ObjectCollectionState.Removed
                        Delete(obj, objData.Connection, transaction)

                End Select
            Next
            transaction.Commit()

            'After changes are made to the objects in memory,and the object's state change saved to the database - 
            'set the ObjectCollectionState for each object to Original.
            For Each obj As TeltaTia.WC_DataQuery In objCollection
                ' The reset runs only after Commit succeeds, so if any statement fails, the items
                ' keep their pending states. Removed items stay in the list, now marked Unchanged.
                obj.ObjectCollectionState = WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

#End Region

#Region " GetByID, GetAll, Exists, Find Routines "

    ''' <summary>
    ''' Loads the rows whose IDs are in the list, in the order the database returns them. An empty
    ''' list returns an empty collection without touching the database, and IDs with no row are
    ''' simply absent from the result. IDs.Count throws NullReferenceException when IDs is Nothing.
    ''' </summary>
    Public Function GetDataQueryList(ByVal IDs As List(Of Integer)) As List(Of TeltaTia.WC_DataQuery)
        Dim objCollection As New List(Of TeltaTia.WC_DataQuery)
        Dim objData As New WC_Data
        Try
            If IDs.Count > 0 Then
                ' The JobID column holds the JobID of one Jobs row pointing at this query, or 0
                ' when there is none; MapDataReaderToObject and Delete both use it to reach the
                ' job. WC_ListHelper writes the ID list into the IN clause as comma-separated
                ' text.
                Dim strSQL As String = "Select DataQuery.*, " &
                    "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                        "From DataQuery Where ID in (" &
                    WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                objData.OpenDataReader(strSQL)
                While objData.DataReader.Read
                    Dim obj As New TeltaTia.WC_DataQuery
                    'Call to objects implementation of MapDataReaderToObject.
                    MapDataReaderToObject(objData.DataReader, obj)
                    ' Called after mapping, so the values it records are the ones just read from
                    ' the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same query and mapping as the ID-list overload but with no Where clause, returning every
    ''' stored query for every user.
    ''' </summary>
    Public Function GetDataQueryList() As List(Of TeltaTia.WC_DataQuery)
        Dim objCollection As New List(Of TeltaTia.WC_DataQuery)
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select DataQuery.*, " &
                "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                        "From DataQuery"
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                Dim obj As New TeltaTia.WC_DataQuery
                'Call to objects implementation of MapDataReaderToObject.
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Delegates to GetDataQueryList with a one-element list. When the ID is zero or negative, or
    ''' no row matches, the result is a new empty WC_DataQuery rather than Nothing, so callers
    ''' cannot use Nothing to detect a miss.
    ''' </summary>
    Public Function GetDataQuery(ByVal DataQueryID As Integer) As TeltaTia.WC_DataQuery
        Dim obj As New TeltaTia.WC_DataQuery
        Dim objData As New WC_Data
        Try
            If DataQueryID > 0 Then
                Dim objCollection As List(Of TeltaTia.WC_DataQuery)
                objCollection = GetDataQueryList(WC_ListHelper.ConvertIntegerToListOfInteger(DataQueryID))
                If objCollection.Count > 0 Then obj = objCollection.Item(0)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return obj
    End Function

    ''' <summary>
    ''' Returns the user's own queries plus the rows with UserNum 0, which every user receives. For
    ''' example, UserNum 7 yields rows owned by 7 and rows owned by 0. A UserNum of zero or less
    ''' returns an empty list without querying.
    ''' </summary>
    Public Function GetDataQuerysForUser(ByVal UserNum As Integer) As List(Of TeltaTia.WC_DataQuery)
        Dim objCollection As New List(Of TeltaTia.WC_DataQuery)
        Dim objData As New WC_Data
        Try
            If UserNum > 0 Then
                Dim strSQL As String = "Select DataQuery.*, " &
                "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                    "From DataQuery Where UserNum = 0 or UserNum = " & UserNum.ToString
                objData.OpenDataReader(strSQL)
                While objData.DataReader.Read
                    Dim obj As New TeltaTia.WC_DataQuery
                    'Call to objects implementation of MapDataReaderToObject.
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Same row set as GetDataQuerysForUser, but the column list leaves out XMLDefinition.
    ''' MapDataReaderToObject skips columns the reader lacks, so that property keeps its initial
    ''' value. CopyDataQueryObject rebuilds from Source.XMLDefinition, so it needs an item loaded
    ''' with that column.
    ''' </summary>
    Public Function GetDataQuerysForUserNoXML(ByVal UserNum As Integer) As List(Of TeltaTia.WC_DataQuery)
        Dim objCollection As New List(Of TeltaTia.WC_DataQuery)
        Dim objData As New WC_Data
        Try
            If UserNum > 0 Then
                Dim strSQL As String = "Select [ID], UserNum, Name, Descr, [SQL], DateCreated, DateChanged, ChangedBy, IsRawSQL, " &
                                        "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                        "From DataQuery Where UserNum = 0 or UserNum = " & UserNum.ToString
                objData.OpenDataReader(strSQL)
                While objData.DataReader.Read
                    Dim obj As New TeltaTia.WC_DataQuery
                    'Call to objects implementation of MapDataReaderToObject.
                    MapDataReaderToObject(objData.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                objData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objCollection
    End Function

    ''' <summary>
    ''' Returns every stored query without the XMLDefinition column, mapped the same way as the
    ''' other NoXML loader.
    ''' </summary>
    Public Function GetDataQuerysNoXML() As List(Of TeltaTia.WC_DataQuery)
        Dim objCollection As New List(Of TeltaTia.WC_DataQuery)
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select [ID], UserNum, Name, Descr, [SQL], DateCreated, DateChanged, ChangedBy, IsRawSQL, " &
                                        "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                        "From DataQuery "
            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read
                Dim obj As New TeltaTia.WC_DataQuery
                'Call to objects implementation of MapDataReaderToObject.
                MapDataReaderToObject(objData.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            objData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objCollection
    End Function


    ''' <summary>
    ''' Uses the same filter as GetDataQuerysForUser but returns raw rows in a DataTable, so no
    ''' object mapping, change baseline or optional job and user lookups happen. A UserNum of zero
    ''' or less returns an empty table with no columns.
    ''' </summary>
    Public Function GetDataQuerysDataTableForUser(ByVal UserNum As Integer) As DataTable
        Dim objDT As New DataTable
        Dim objData As New WC_Data
        Try
            If UserNum > 0 Then
                Dim strSQL As String = "Select DataQuery.*, " &
                "ISNULL((Select Top 1 Jobs.JobID From Jobs Where Jobs.DataQueryID = ID), 0) as JobID " &
                                        "From DataQuery Where UserNum = 0 or UserNum = " & UserNum.ToString
                Dim da As SqlDataAdapter = objData.GetDataAdapter(strSQL)
                da.Fill(objDT)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objDT
    End Function

    ''' <summary>
    ''' Compares trimmed names on both sides, so leading or trailing spaces do not make a name
    ''' distinct; case sensitivity follows the column's collation. Only rows owned by exactly this
    ''' UserNum count, not the shared UserNum 0 rows. Name must not be Nothing, since Name.Trim is
    ''' called on it.
    ''' </summary>
    Public Function DataQueryWithNameExists(ByVal Name As String, ByVal UserNum As Integer) As Boolean
        Dim bol_Exists As Boolean = False
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select count(*) From DataQuery Where ltrim(rtrim(Name)) = " &
                WC_Data.GetStringSQLValue(Name.Trim) &
                    " And UserNum = " & UserNum.ToString
            Dim int_Count As Integer = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType)

            If int_Count > 0 Then bol_Exists = True
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return bol_Exists
    End Function

    ''' <summary>
    ''' Uses the same trimmed-name and exact-UserNum match as DataQueryWithNameExists and returns
    ''' the ID that ExecuteScalarCommand reads. The local starts at 0 and is overwritten by that
    ''' call.
    ''' </summary>
    Public Function GetDataQueryIDByQueryName(ByVal Name As String, ByVal UserNum As Integer) As Integer
        Dim int_DataQueryID As Integer = 0
        Dim objData As New WC_Data
        Try
            Dim strSQL As String = "Select ID From DataQuery Where ltrim(rtrim(Name)) = " &
                WC_Data.GetStringSQLValue(Name.Trim) &
                    " And UserNum = " & UserNum.ToString
            int_DataQueryID = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return int_DataQueryID
    End Function

#End Region

#Region " SQL Query Constructor "

    ''' <summary>
    ''' Returns the SQL text for a query. Raw queries return their stored SQL untouched. Otherwise
    ''' the text is built in three parts (a Select list from SelectFields, a Where clause from
    ''' FilterFields and an Order By from SortFields) and joined around FromTableView. For non-raw
    ''' queries the result is also written to objQuery.SQL, so this call changes its argument.
    ''' </summary>
    Public Function GetSQLForDataQuery(ByVal objQuery As TeltaTia.WC_DataQuery) As String
        Dim str_SQL As String = ""
        If objQuery.IsRawSQL = True Then
            str_SQL = objQuery.SQL
        Else
            Dim sb_Select As New StringBuilder("")
            Dim sb_Filter As New StringBuilder("")
            Dim sb_Sort As New StringBuilder("")
            Dim str_From As String = objQuery.FromTableView

            'Build the Select fields.
            Dim bol_Continue As Boolean = True
            ' bol_Continue stays True only until the first field is written; that field gets the
            ' Select keyword and each later one a leading comma. The flag is reset before the
            ' filter and sort loops for the same purpose.
            For Each dqf As TeltaTia.WC_DataQueryField In objQuery.SelectFields
                ' Date and DateTime fields are wrapped in CONVERT style 101, giving ten characters
                ' of mm/dd/yyyy text. With no DisplayName they keep the bare field name as alias,
                ' since the converted expression would otherwise have no column name. Single
                ' quotes in DisplayName are doubled because the alias is written inside quotes.
                Select Case dqf.DataType.ToString.ToLower
                    Case "system.date", "system.datetime"
                        If bol_Continue = True Then
                            If dqf.DisplayName = "" Then
                                sb_Select.Append(vbCrLf & "Select " & _
                                                 vbCrLf & "CONVERT(CHAR(10), " & dqf.FieldName & ", 101) AS '" & dqf.FieldName & "'")
                            Else
                                sb_Select.Append(vbCrLf & "Select " & _
                                                 vbCrLf & "CONVERT(CHAR(10), " & dqf.FieldName & ", 101) As '" & dqf.DisplayName.Replace("'", "''") & "'")
                            End If
                        Else
                            If dqf.DisplayName = "" Then
                                sb_Select.Append(", CONVERT(CHAR(10), " & dqf.FieldName & ", 101) AS '" & dqf.FieldName & "'")
                            Else
                                sb_Select.Append(", CONVERT(CHAR(10), " & dqf.FieldName & ", 101) As '" & dqf.DisplayName.Replace("'", "''") & "'")
                            End If
                        End If
                        bol_Continue = False
                    Case Else
                        If bol_Continue = True Then
                            If dqf.DisplayName = "" Then
                                ' Non-date fields with no DisplayName are emitted without an
                                ' alias, keeping whatever column name the database gives them.
                                sb_Select.Append(vbCrLf & "Select " & _
                                                 vbCrLf & dqf.FieldName)
                            Else
                                sb_Select.Append(vbCrLf & "Select " & _
                                                 vbCrLf & dqf.FieldName & " As '" & dqf.DisplayName.Replace("'", "''") & "'")
                            End If
                        Else
                            If dqf.DisplayName = "" Then
                                sb_Select.Append(", " & dqf.FieldName)
                            Else
                                sb_Select.Append(", " & dqf.FieldName & " As '" & dqf.DisplayName.Replace("'", "''") & "'")
                            End If
                        End If
                        bol_Continue = False
                End Select
            Next
            'Build the Filter Fields.
            bol_Continue = True
            ' prev_FilterGroupID starts at -1 and is updated after every field. The first field
            ' never compares against it because it takes the Where branch.
            Dim prev_FilterGroupID As Integer = -1
            Dim sortedCollection As New WelviNo.WC_ObservableCollection(Of WelviNo.WC_DataQueryField)
            Dim dqfManager As New WC_DataQueryFieldManager
            Dim filterFields As New WelviNo.WC_ObservableCollection(Of WelviNo.WC_DataQueryField)
            ' Filter fields are copied into a WelviNo WC_ObservableCollection because
            ' SortDataQueryFieldCollection takes that type. The loop below opens a new
            ' parenthesised group each time FilterGroupID differs from the previous field's, so
            ' fields of one group form a single group only when they arrive next to each other.
            For Each dqf As WelviNo.WC_DataQueryField In WC_DataModelBridge.ConvertListTo(Of WelviNo.WC_DataQueryField)(objQuery.FilterFields)
                filterFields.Add(dqf)
            Next
            sortedCollection = dqfManager.SortDataQueryFieldCollection(filterFields)

            For Each dqf As WelviNo.WC_DataQueryField In sortedCollection
                ' The first filter field opens the clause with Where and a left parenthesis; its
                ' own AndOrJoinSQLValue is never written.
                If bol_Continue = True Then
                    Select Case dqf.DataType.ToString.ToLower
                        Case "system.string", "system.date", "system.datetime"
                            Select Case dqf.FilterComparer
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.StartsWith
                                    ' For StartsWith, the % goes in at index Len(FilterValue)+1.
                                    ' That is just before the closing quote when the literal is
                                    ' the value wrapped in one quote on each side: abc becomes
                                    ' 'abc' and then 'abc%'.
                                    sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%"))
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.EndsWith
                                    sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%").Insert(1, "%"))
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.Contains
                                    ' Contains also inserts % at index 1, just after the opening
                                    ' quote, so abc becomes '%abc%'.
                                    sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%").Insert(1, "%"))
                                Case Else
                                    ' Date comparisons are turned into bounds at midnight, so the
                                    ' time part of the stored column does not decide equality.
                                    ' CDate throws if FilterValue cannot be read as a date.
                                    If dqf.DataType.ToString.ToLower = "system.date" OrElse dqf.DataType.ToString.ToLower = "system.datetime" Then    'Dates need special processing.
                                        Select Case dqf.FilterComparer
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.LessThan
                                                sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & "<" & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType))
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.GreaterThanOrEqual
                                                sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType))
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.NotEqualTo
                                                sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "((NOT (" & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date, dqf.DataType) & " AND " & dqf.FieldName & " " & "<" & " " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType) & "))")
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.EqualTo
                                                ' EqualTo becomes a half-open range: for filter day
                                                ' D, the test is field >= midnight of D and field <
                                                ' midnight of D plus one day, matching any time on
                                                ' D. NotEqualTo wraps the same range in NOT. The
                                                ' extra leading parenthesis is the group's own,
                                                ' closed later.
                                                sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "((" & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date, dqf.DataType) & " AND " & dqf.FieldName & " " & "<" & " " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType) & ")")
                                            Case Else
                                                sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                                        End Select
                                    Else
                                        sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                                    End If
                            End Select
                        Case Else
                            sb_Filter.Append(vbCrLf & "Where" & vbCrLf & "(" & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                    End Select
                Else
                    ' When the group ID changes, the current group is closed and the new group's
                    ' first field supplies the join word. For example, A and B in group 1 and C in
                    ' group 2 with Or give Where (A ... And B ...) Or ( C ...). Within a group,
                    ' the join word is appended with no parentheses.
                    If dqf.FilterGroupID <> prev_FilterGroupID Then
                        sb_Filter.Append(") " & vbCrLf & dqf.AndOrJoinSQLValue & vbCrLf & "(")
                    Else
                        sb_Filter.Append(" " & dqf.AndOrJoinSQLValue)
                    End If
                    Select Case dqf.DataType.ToString.ToLower
                        Case "system.string", "system.date", "system.datetime"
                            Select Case dqf.FilterComparer
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.StartsWith
                                    sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%"))
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.EndsWith
                                    sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%").Insert(1, "%"))
                                Case WelviNo.WC_DataQueryField.FilterComparerEnum.Contains
                                    sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType).Insert(Len(dqf.FilterValue) + 1, "%").Insert(1, "%"))
                                Case Else
                                    If dqf.DataType.ToString.ToLower = "system.date" OrElse dqf.DataType.ToString.ToLower = "system.datetime" Then    'Dates need special processing.
                                        Select Case dqf.FilterComparer
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.LessThan
                                                sb_Filter.Append(" " & dqf.FieldName & " " & "< " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType))
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.GreaterThanOrEqual
                                                sb_Filter.Append(" " & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType))
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.NotEqualTo
                                                ' Inside a group, the date range keeps its own
                                                ' parentheses, so the And between its two bounds
                                                ' does not mix with the group's join words.
                                                sb_Filter.Append(" (NOT (" & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date, dqf.DataType) & " AND " & dqf.FieldName & " " & "<" & " " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType) & "))")
                                            Case WelviNo.WC_DataQueryField.FilterComparerEnum.EqualTo
                                                sb_Filter.Append(" (" & dqf.FieldName & " " & ">= " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date, dqf.DataType) & " AND " & dqf.FieldName & " " & "<" & " " & WC_Data.GetSQLValueString(CDate(dqf.FilterValue).Date + TimeSpan.FromDays(1), dqf.DataType) & ")")
                                            Case Else
                                                sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                                        End Select
                                    Else
                                        sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                                    End If
                            End Select
                        Case Else
                            sb_Filter.Append(" " & dqf.FieldName & " " & dqf.FilterComparerSQLValue.ToString & " " & WC_Data.GetSQLValueString(dqf.FilterValue, dqf.DataType))
                    End Select
                End If
                bol_Continue = False
                prev_FilterGroupID = dqf.FilterGroupID
            Next
            ' Closes the last open group. Without filter fields no Where text was written, so
            ' nothing needs closing.
            If objQuery.FilterFields.Count > 0 Then
                sb_Filter.Append(")")
            End If

            'Build the Sort Fields.
            bol_Continue = True
            ' Sort fields are written in list order, each followed by its SortDirectionSQLValue,
            ' so the first field is the primary sort key.
            For Each dqf As TeltaTia.WC_DataQueryField In objQuery.SortFields
                If bol_Continue = True Then
                    sb_Sort.Append(vbCrLf & "Order By " & _
                                   vbCrLf & dqf.FieldName & " " & dqf.SortDirectionSQLValue)
                Else
                    sb_Sort.Append(", " & dqf.FieldName & " " & dqf.SortDirectionSQLValue)
                End If
                bol_Continue = False
            Next

            ' Parts are joined with line breaks and spaces, and an empty part leaves its place
            ' blank; for example, a query with no select fields yields text beginning with From.
            str_SQL = sb_Select.ToString & vbCrLf & "From " & vbCrLf & str_From & " " & sb_Filter.ToString & " " & sb_Sort.ToString
        End If

        'Set the value of the SQL property of the data query object.
        If objQuery.IsRawSQL = False Then objQuery.SQL = str_SQL
        Return str_SQL
    End Function

#End Region

#Region " Map DataReader To Object "

    ''' <summary>
    ''' Copies each column the reader has into the matching property and skips absent ones, so one
    ''' mapper serves both the full selects and the NoXML column lists. The job and user lookups at
    ''' the end run further queries per row, and only when their flags are set.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As TeltaTia.WC_DataQuery)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then
            obj.UserNum = WC_Data.GetDataReaderItemValue("UserNum", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = WC_Data.GetDataReaderItemValue("Name", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SQL", DataReader) = True Then
            obj.SQL = WC_Data.GetDataReaderItemValue("SQL", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("XMLDefinition", DataReader) = True Then
            obj.XMLDefinition = WC_Data.GetDataReaderItemValue("XMLDefinition", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("IsRawSQL", DataReader) = True Then
            obj.IsRawSQL = WC_Data.GetDataReaderItemValue("IsRawSQL", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If

        ' Only the loaders' Jobs subquery produces this column, so readers from other selects
        ' leave JobID untouched.
        If WC_Data.DataReaderHasColumn("JobID", DataReader) = True Then
            obj.JobID = WC_Data.GetDataReaderItemValue("JobID", DataReader)
            If obj.JobID > 0 _
                AndAlso IncludeJobInfoInDataMapping Then
                Dim objJB As New WC_JobManager
                objJB.ConnectionString = ConnectionString
                ' The job is read by a fresh WC_JobManager using this manager's ConnectionString
                ' and converted to the TeltaTia WC_Job type that obj.Job holds.
                obj.Job = WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_Job)(objJB.GetJob(obj.JobID))
            End If
        End If

        ' This check runs after UserNum has been read, and shared rows with UserNum 0 never get a
        ' User loaded.
        If obj.UserNum > 0 _
                AndAlso IncludeUserInDataMapping Then
            Dim objUM As New WC_UserManager
            objUM.ConnectionString = ConnectionString
            obj.User = WC_DataModelBridge.ConvertTo(Of TeltaTia.WC_User)(objUM.GetUser(obj.UserNum))
        End If

    End Sub

#End Region

#Region " Shared Helper Routines "

    ''' <summary>
    ''' Shared entry point used by Insert, Update and CopyDataQueryObject. It builds a throwaway
    ''' manager, so nothing set on the caller's instance is involved. Like GetSQLForDataQuery, it
    ''' writes the result into objQuery.SQL for non-raw queries.
    ''' </summary>
    Public Shared Function GetSQL(ByVal objQuery As TeltaTia.WC_DataQuery) As String
        Dim objDQManager As New WC_DataQueryManager
        Dim str_SQL As String = objDQManager.GetSQLForDataQuery(objQuery)
        Return str_SQL
    End Function

    ''' <summary>
    ''' The whole object is serialized, including any XMLDefinition it already holds, and the result
    ''' is passed through FormatXml before being returned.
    ''' </summary>
    Public Shared Function GetXMLDefinition(ByVal objQuery As TeltaTia.WC_DataQuery) As String
        'User the base object ToXML to return a well formatted XML definition string for the data query.
        Dim xmlStr As String = ""
        xmlStr = WC_XMLUtilities.FormatXml(WelviNo.WC_DataStructureBase.ToXml(objQuery, GetType(TeltaTia.WC_DataQuery)))
        Return xmlStr
    End Function

    ''' <summary>
    ''' Inverse of GetXMLDefinition: turns stored XMLDefinition text back into a full object with
    ''' its select, filter and sort field lists, which the DataQuery table columns alone do not
    ''' carry.
    ''' </summary>
    Public Shared Function GetDataQueryFromXMLDefinition(ByVal XML As String) As TeltaTia.WC_DataQuery
        'User the base object FromXML to take an XML definition which is a string serialized form of a 
        'WelviNo.WC_DataQuery object, and return and WC_DataQuery object.
        Return WelviNo.WC_DataStructureBase.FromXml(XML, GetType(TeltaTia.WC_DataQuery))
    End Function

    ''' <summary>
    ''' Reads a definition from a file path instead of a string, expecting the same serialized form
    ''' that GetXMLDefinition produces.
    ''' </summary>
    Public Shared Function GetDataQueryFromXMLFile(ByVal XMLFilePath As String) As TeltaTia.WC_DataQuery
        'User the base object FromXMLFile to take an XML definitionin a file path  and return and WC_DataQuery object.
        Return WelviNo.WC_DataStructureBase.FromXmlFile(XMLFilePath, GetType(TeltaTia.WC_DataQuery))
    End Function

    ''' <summary>
    ''' Rebuilds Destination from Source's stored XMLDefinition rather than from Source's
    ''' properties, so only what that text holds is copied. Destination is given the current
    ''' application user's UserNum, making the copy belong to whoever runs the code.
    ''' </summary>
    Public Shared Sub CopyDataQueryObject(ByVal Source As TeltaTia.WC_DataQuery, _
                                          ByVal Destination As TeltaTia.WC_DataQuery)
        Dim objEmptyQuery As New TeltaTia.WC_DataQuery

        Dim xmlDQ As TeltaTia.WC_DataQuery = GetDataQueryFromXMLDefinition(Source.XMLDefinition)

        Destination.Name = xmlDQ.Name
        Destination.ID = xmlDQ.ID
        Destination.Descr = xmlDQ.Descr
        Destination.FromTableView = xmlDQ.FromTableView
        Destination.IsRawSQL = xmlDQ.IsRawSQL
        Destination.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum   'Added in version 12.36.1.30079.
        Destination.SQL = xmlDQ.SQL
        Destination.JobID = xmlDQ.JobID
        Destination.Job = xmlDQ.Job

        'Added in version 12.36.1.30079.
        If xmlDQ.JobID > 0 Then Destination.HasJobID = True Else Destination.HasJobID = False

        ' Non-raw queries get SQL regenerated from the definition's field lists, which also writes
        ' that text into xmlDQ.SQL. Raw queries keep the SQL stored in the XML.
        If Destination.IsRawSQL = False Then
            Destination.SQL = GetSQL(xmlDQ)
        Else
            Destination.SQL = xmlDQ.SQL
        End If

        'Copy the select, filter, and sort fields - from the XMLDefinition
        '  to the destination object.

        Destination.SelectFields.Clear()
        Destination.FilterFields.Clear()
        Destination.SortFields.Clear()

        'Copy the fields from the XMLDefinition to the fields on the destination object.
        'Hold the XMLDefinition string temporarily so that we can set it to a blank string before 
        '  call to GetXMLDefinition so that the XMLDefinition is not recursive.
        Dim str_XMLDef As String = xmlDQ.XMLDefinition
        ' The lists were cleared first, so this replaces Destination's fields rather than
        ' appending. The field objects are added by reference, so Destination and xmlDQ share the
        ' same WC_DataQueryField instances.
        For Each dqfSel As TeltaTia.WC_DataQueryField In xmlDQ.SelectFields
            Destination.SelectFields.Add(dqfSel)
        Next
        For Each dqfSel As TeltaTia.WC_DataQueryField In xmlDQ.FilterFields
            Destination.FilterFields.Add(dqfSel)
        Next
        For Each dqfSort As TeltaTia.WC_DataQueryField In xmlDQ.SortFields
            Destination.SortFields.Add(dqfSort)
        Next

        ' The new XML describes xmlDQ, so it carries the UserNum read from Source's definition,
        ' not the current user set on Destination. Restoring the value afterwards leaves xmlDQ as
        ' it was read.
        xmlDQ.XMLDefinition = ""
        Destination.XMLDefinition = GetXMLDefinition(xmlDQ)
        xmlDQ.XMLDefinition = str_XMLDef

    End Sub

    ''' <summary>
    ''' Reads only the XMLDefinition column for one ID without mapping a full object; being Shared,
    ''' it needs no manager instance.
    ''' </summary>
    Public Shared Function GetXMLDefinitionFromDatabase(ByVal DQID As Integer) As String
        Dim objData As New WC_Data
        Dim str_SQL As String = "SELECT XMLDefinition FROM DataQuery WHERE ID = " & DQID.ToString
        Dim str_Return As String = ""
        Try
            str_Return = objData.ExecuteScalarCommand(str_SQL, WC_Data.ExpectedType.StringType)
        Catch ex As Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return str_Return
    End Function

#End Region

End Class
