' Persists per-user grid layout rows in the GridState table. Each row is one field of a named grid
' on a named form, and holds its visible position, size and sort settings. Insert, Update and
' Delete each build a SQL statement from a WC_GridState and run it through a fresh WC_Data. They
' run it either on its own or inside a connection and transaction the caller supplies. Save opens
' its own transaction and picks one of those three operations for each object from its collection
' state, so the whole batch commits together or goes to the rollback helper. The read methods map
' rows back through MapDataReaderToObject and then record the loaded values on each object.
Imports WelviNo
Imports System.Data.SqlClient

Public Class WC_GridStateManager
#Region "Save Insert Update Delete"

    ''' <summary>
    ''' Writes one new row and stores the key returned by ExecuteInsertCommand in obj.ID, so a later
    ''' Update on the same object targets that row. It throws before any database work when
    ''' FieldName, FormName or GridName is blank.
    ''' </summary>
    Public Sub Insert(obj As WC_GridState, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            'Validation
            If obj.FieldName.Trim = "" Then
                Throw New Exception("FieldName cannot be blank.")
            End If
            If obj.FormName.Trim = "" Then
                Throw New Exception("FormName cannot be blank.")
            End If
            If obj.GridName.Trim = "" Then
                Throw New Exception("GridName cannot be blank.")
            End If
            ' Values are written in the same order as the column list, so adding a column means
            ' changing both lists in step.
            Dim SQL As String = "Insert Into GridState(UserNum, FormName, GridName, FieldName, VisibleIndex, Height, Width, SortColumn, SortDirection)" & _
                                "VALUES(" & obj.UserNum.ToString & ", " & _
                                        WC_Data.GetStringSQLValue(obj.FormName, 100) & ", " & _
                                        WC_Data.GetStringSQLValue(obj.GridName, 100) & ", " & _
                                        WC_Data.GetStringSQLValue(obj.FieldName, 100) & ", " & _
                                        obj.VisibleIndex.ToString & ", " & _
                                        obj.Height.ToString & ", " & _
                                        obj.Width.ToString & ", " & _
                                        WC_Data.GetBooleanSQLValue(obj.SortColumn) & ", " & _
                                        obj.SortDirection.ToString & ")"
            Dim DataLayer As New WC_Data("")
            ' The transaction object is forwarded only when a connection is given; with no
            ' connection both arguments go as Nothing and the statement runs on its own.
            If Not TransactionConnection Is Nothing Then
                obj.ID = DataLayer.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.ID = DataLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose ID equals obj.ID, including the three name columns,
    ''' after the same blank-name checks as Insert. If obj.ID matches no row, the statement changes
    ''' nothing.
    ''' </summary>
    Public Sub Update(obj As WC_GridState, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            'Validation
            If obj.FieldName.Trim = "" Then
                Throw New Exception("FieldName cannot be blank.")
            End If
            If obj.FormName.Trim = "" Then
                Throw New Exception("FormName cannot be blank.")
            End If
            If obj.GridName.Trim = "" Then
                Throw New Exception("GridName cannot be blank.")
            End If
            Dim SQL As String = "Update GridState Set UserNum = " & obj.UserNum.ToString & ", " & _
                                "FormName = " & WC_Data.GetStringSQLValue(obj.FormName, 100) & ", " & _
                                "GridName = " & WC_Data.GetStringSQLValue(obj.GridName, 100) & ", " & _
                                "FieldName = " & WC_Data.GetStringSQLValue(obj.FieldName, 100) & ", " & _
                                "VisibleIndex = " & obj.VisibleIndex.ToString & ", " & _
                                "Height = " & obj.Height.ToString & ", " & _
                                "Width = " & obj.Width.ToString & ", " & _
                                "SortColumn = " & WC_Data.GetBooleanSQLValue(obj.SortColumn) & ", " & _
                                "SortDirection = " & obj.SortDirection.ToString & " " & _
                                "Where ID = " & obj.ID.ToString
            Dim DataLayer As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                DataLayer.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DataLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Matches rows by user, form, grid and field name rather than by ID, so every row sharing that
    ''' four-part key is removed, whatever obj.ID holds; no blank-name check is made here.
    ''' </summary>
    Public Sub Delete(obj As WC_GridState, Optional TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing)
        Try
            Dim SQL As String = "Delete From GridState " & _
                                "Where UserNum = " & obj.UserNum.ToString & " AND FormName = " & WC_Data.GetStringSQLValue(obj.FormName) & " AND GridName = " & WC_Data.GetStringSQLValue(obj.GridName) & " AND FieldName = " & WC_Data.GetStringSQLValue(obj.FieldName)
            Dim DataLayer As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                DataLayer.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                DataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Save Method. Cycle through collection, and Save or Delete based on collection state of each object.
    ''' </summary>
    ''' <param name="objCollection"></param>
    ''' <remarks></remarks>
    Public Sub Save(objCollection As List(Of WC_GridState))
        'Create Connection
        Dim DataLayer As New WC_Data("")
        ' The connection must be open before BeginTransaction is called on it; every statement in
        ' the loop then shares this one connection and transaction.
        DataLayer.Connection.Open()
        'Create Transaction
        Dim Transaction As SqlTransaction = DataLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj In objCollection
                'Default Insert. Run Insert, even if state was not assigned. Otherwise run either updates or deletes
                If obj.ID = 0 Then
                    ' An ID of 0 overrides any state, so an object with ID 0 that is marked
                    ' Removed is inserted, not deleted.
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Unchanged objects match no Case and send no SQL. Example: IDs 0, 7 and 9 with
                ' states Unchanged, Modified and Removed give an Insert, an Update of row 7, and a
                ' Delete by names.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataLayer.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataLayer.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataLayer.Connection, Transaction)
                End Select
            Next 'obj
            'Commit
            Transaction.Commit()
            'Update Collection State
            For Each obj In objCollection
                ' States are reset only after Commit succeeds; on failure each object keeps its
                ' state, including any Added set above.
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception is handed to WC_SQLTransaction.RollBackTransaction rather than
            ' rethrown here.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' Runs on success and on failure, so DataLayer.Dispose is reached on every path out of
            ' the Try.
            DataLayer.Dispose()
        End Try
    End Sub


#End Region

#Region "Clear"
    ''' <summary>
    ''' Removes every field row of one grid for one user in a single statement outside any
    ''' transaction, whatever their FieldName.
    ''' </summary>
    Public Sub ClearGridStateForFormAndGrid(ParentForm As String, GridName As String, UserNum As Integer)
        Dim SQL As String = "Delete From GridState " & _
                            "Where UserNum = " & UserNum.ToString & " AND FormName = " & WC_Data.GetStringSQLValue(ParentForm) & " AND GridName = " & WC_Data.GetStringSQLValue(GridName)
        Dim DataLayer As New WC_Data("")
        DataLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
        DataLayer.Dispose()
    End Sub
#End Region

#Region "Get"

    Public Function GetGridStateList(IDs As List(Of Integer)) As List(Of WC_GridState)

        Dim ObjectList As New List(Of WC_GridState)
        Dim DataLayer As New WC_Data("")
        Try
            ' An empty ID list returns an empty result without running a query, since an empty IN
            ' () list is not valid SQL.
            If IDs.Count > 0 Then
                Dim SQL As String = "Select * From GridState Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
                DataLayer.OpenDataReader(SQL)
                While DataLayer.DataReader.Read = True
                    Dim obj As New WC_GridState()
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    ' Called after mapping so it acts on the values just read from the row.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectList.Add(obj)
                End While
                DataLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return ObjectList
    End Function

    ''' <summary>
    ''' Loads one user's layout for a form's grid ordered by VisibleIndex, so rows stored with
    ''' indexes 2, 0 and 1 come back as 0, 1, 2. A UserNum of zero or less returns an empty list
    ''' without querying.
    ''' </summary>
    Public Function GetGridStateFOrUserFormAndGrid(UserNum As Integer, FormName As String, GridName As String) As List(Of WC_GridState)

        Dim ObjectList As New List(Of WC_GridState)
        Dim DataLayer As New WC_Data("")
        Try
            If UserNum > 0 Then
                Dim SQL As String = "Select * From GridState Where UserNum = " & UserNum.ToString & " AND FormName = " & WC_Data.GetStringSQLValue(FormName) & " AND GridName = " & WC_Data.GetStringSQLValue(GridName) & " Order By VisibleIndex ASC"
                DataLayer.OpenDataReader(SQL)
                While DataLayer.DataReader.Read = True
                    Dim obj As New WC_GridState()
                    Me.MapDataReaderToObject(DataLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectList.Add(obj)
                End While
                DataLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataLayer.Dispose()
        End Try
        Return ObjectList
    End Function
#End Region

#Region "Map Data Reader"
    ''' <summary>
    ''' Copies each column the reader actually has onto obj, so a column absent from the query
    ''' leaves that property as it was. obj is passed ByVal but is a reference, so the caller's
    ''' object is the one changed.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, ByVal obj As WC_GridState)
        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then obj.ID = WC_Data.GetDataReaderItemValue("ID", DataReader)
        If WC_Data.DataReaderHasColumn("UserNum", DataReader) = True Then obj.UserNum = WC_Data.GetDataReaderItemValue("UserNum", DataReader)
        If WC_Data.DataReaderHasColumn("FormName", DataReader) = True Then obj.FormName = WC_Data.GetDataReaderItemValue("FormName", DataReader)
        If WC_Data.DataReaderHasColumn("GridName", DataReader) = True Then obj.GridName = WC_Data.GetDataReaderItemValue("GridName", DataReader)
        If WC_Data.DataReaderHasColumn("FieldName", DataReader) = True Then obj.FieldName = WC_Data.GetDataReaderItemValue("FieldName", DataReader)
        If WC_Data.DataReaderHasColumn("VisibleIndex", DataReader) = True Then obj.VisibleIndex = WC_Data.GetDataReaderItemValue("VisibleIndex", DataReader)
        If WC_Data.DataReaderHasColumn("Height", DataReader) = True Then obj.Height = WC_Data.GetDataReaderItemValue("Height", DataReader)
        If WC_Data.DataReaderHasColumn("Width", DataReader) = True Then obj.Width = WC_Data.GetDataReaderItemValue("Width", DataReader)
        If WC_Data.DataReaderHasColumn("SortColumn", DataReader) = True Then obj.SortColumn = WC_Data.GetDataReaderItemValue("SortColumn", DataReader)
        If WC_Data.DataReaderHasColumn("SortDirection", DataReader) = True Then obj.SortDirection = WC_Data.GetDataReaderItemValue("SortDirection", DataReader)
    End Sub
#End Region

End Class
