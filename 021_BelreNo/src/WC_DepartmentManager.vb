' Saves and loads Department rows through WC_Data. Insert, Update and Delete each build one SQL
' statement. They run it on the caller's connection and transaction when one is given. Save opens
' a single transaction and sends each object in a list to one of them by its collection state.
' GetAllDepartments reads the IDs in code order and hands them to GetDepartmentList, which loads
' full rows through MapDataReaderToObject.
Imports WelviNo

Public Class WC_DepartmentManager

    ''' <summary>
    ''' Stamps both dates with the current time and stores whatever ExecuteInsertCommand returns as
    ''' DepartmentID. Only TransactionConnection is tested, so a caller passing a connection that
    ''' has an open transaction must pass that transaction too, as Save does.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Department, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateCreated = DateTime.Now.ToString()
        obj.DateChanged = DateTime.Now.ToString()
        Try
            Dim Sql As String = "Insert Into Department(DepartmentCode, DepartmentDescr, DateCreated, DateChanged)VALUES(" & WC_Data.GetStringSQLValue(obj.DepartmentCode) & ", " & WC_Data.GetStringSQLValue(obj.DepartmentDescr) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ")"
            Dim MyWCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                obj.DepartmentID = MyWCData.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.DepartmentID = MyWCData.ExecuteInsertCommand(Sql)
            End If
            MyWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only DateChanged. DateCreated is written back as the object holds it, so an object
    ''' loaded by GetDepartmentList keeps its stored creation time. The row is matched on
    ''' DepartmentID and every other column is overwritten.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Department, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = DateTime.Now.ToString()
        Try
            Dim Sql As String = "Update Department Set DepartmentCode = " & WC_Data.GetStringSQLValue(obj.DepartmentCode) & ", DepartmentDescr = " & WC_Data.GetStringSQLValue(obj.DepartmentDescr) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & " Where DepartmentID = " & obj.DepartmentID.ToString
            Dim MyWCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                MyWCData.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
            Else
                MyWCData.ExecuteUpdateCommand(Sql)
            End If
            MyWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_Department, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Delete From Department Where DepartmentID = " + obj.DepartmentID.ToString
            Dim MyWCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                MyWCData.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
            Else
                MyWCData.ExecuteDeleteCommand(Sql)
            End If
            MyWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs every change in the list inside one ReadUncommitted transaction on a connection opened
    ''' here, so either all of them are stored or none. Any failure goes to RollBackTransaction,
    ''' which rolls back and throws a new Exception. Finally then disposes MyWCData.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Department))
        Dim MyWCData As New WC_Data("")
        MyWCData.Connection.Open()
        Dim Tran As SqlClient.SqlTransaction = MyWCData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_Department In objCollection
                ' An ID of 0 overrides any state already set, so an object never saved is inserted
                ' even if it is marked Modified or Removed. Objects marked Unchanged match no case
                ' and cause no statement.
                If obj.DepartmentID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, MyWCData.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, MyWCData.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, MyWCData.Connection, Tran)
                End Select
            Next
            ' States are reset only after Commit succeeds. On failure they keep their pending
            ' values.
            Tran.Commit()
            For Each obj As WC_Department In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Tran, ex)
        Finally
            MyWCData.Dispose()
        End Try
    End Sub

    Public Function GetDepartmentList(ByVal DepartmentIDs As List(Of Integer), Optional ByVal IncludeNoneItem As Boolean = True, Optional ByVal NoneText As String = "All") As List(Of WC_Department)
        Dim l As New List(Of WC_Department)
        Dim MyWCData As New WC_Data("")
        Try
            If IncludeNoneItem Then
                ' The placeholder has DepartmentID 0, NoneText ("All" by default) as its code and
                ' no description. Since Save treats ID 0 as Added, this item would be inserted if
                ' the list were passed back to Save.
                Dim sd As New WC_Department()
                sd.DepartmentCode = NoneText
                sd.DepartmentID = 0
                l.Add(sd)
            End If
            Dim Sql As String = "Select * From Department Where DepartmentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(DepartmentIDs) & ")"
            MyWCData.OpenDataReader(Sql)
            Do While MyWCData.DataReader.Read
                Dim k As New WC_Department
                MapDataReaderToObject(MyWCData.DataReader, k)
                k.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                l.Add(k)
            Loop
            MyWCData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            MyWCData.Dispose()
        End Try
        Return l
    End Function

    ''' <summary>
    ''' Reads only the IDs, sorted by DepartmentCode. The first reader is closed before
    ''' GetDepartmentList loads the full rows with the same placeholder options on its own WC_Data.
    ''' </summary>
    Public Function GetAllDepartments(Optional ByVal IncludeNoneItem As Boolean = True, Optional ByVal NoneText As String = "All") As List(Of WC_Department)
        Dim l As New List(Of WC_Department)
        Dim MyWCData As New WC_Data("")
        Try
            Dim lIDs As New List(Of Integer)
            Dim Sql As String = "Select DepartmentID From Department Order By DepartmentCode"
            MyWCData.OpenDataReader(Sql)
            Do While MyWCData.DataReader.Read
                lIDs.Add(CInt(WC_Data.GetDataReaderItemValue("DepartmentID", MyWCData.DataReader)))
            Loop
            MyWCData.CloseDataReader()
            l = GetDepartmentList(lIDs, IncludeNoneItem, NoneText)
        Catch ex As Exception
            Throw ex
        Finally
            MyWCData.Dispose()
        End Try
        Return l
    End Function

    ''' <summary>
    ''' Copies each known column the reader actually has and leaves other properties untouched, so a
    ''' query selecting some columns fills just those. The reader must already be positioned on a
    ''' row by Read.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Department)
        If WC_Data.DataReaderHasColumn("DepartmentID", DataReader) = True Then
            obj.DepartmentID = WC_Data.GetDataReaderItemValue("DepartmentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DepartmentCode", DataReader) = True Then
            obj.DepartmentCode = WC_Data.GetDataReaderItemValue("DepartmentCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DepartmentDescr", DataReader) = True Then
            obj.DepartmentDescr = WC_Data.GetDataReaderItemValue("DepartmentDescr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
    End Sub

    ''' <summary>
    ''' Does the same column-by-column copy as the reader version, but from a DataRow, taking each
    ''' column's Current version so pending edits in the row are what get copied.
    ''' </summary>
    Public Shared Sub MapDataRowToObject(ByVal row As DataRow, ByVal obj As WC_Department)
        If WC_Data.DataRowHasColumn("DepartmentID", row) = True Then
            obj.DepartmentID = WC_Data.GetDataRowItemValue("DepartmentID", row, DataRowVersion.Current)
        End If
        If WC_Data.DataRowHasColumn("DepartmentCode", row) = True Then
            obj.DepartmentCode = WC_Data.GetDataRowItemValue("DepartmentCode", row, DataRowVersion.Current)
        End If
        If WC_Data.DataRowHasColumn("DepartmentDescr", row) = True Then
            obj.DepartmentDescr = WC_Data.GetDataRowItemValue("DepartmentDescr", row, DataRowVersion.Current)
        End If
        If WC_Data.DataRowHasColumn("DateCreated", row) = True Then
            obj.DateCreated = WC_Data.GetDataRowItemValue("DateCreated", row, DataRowVersion.Current)
        End If
        If WC_Data.DataRowHasColumn("DateChanged", row) = True Then
            obj.DateChanged = WC_Data.GetDataRowItemValue("DateChanged", row, DataRowVersion.Current)
        End If
    End Sub

End Class
