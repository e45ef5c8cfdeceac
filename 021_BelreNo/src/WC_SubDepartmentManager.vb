' Saves and loads SubDepartment rows, each tied to a department through DepartmentID. Insert,
' Update and Delete build one statement each and run it on the caller's connection and transaction
' when given. Save wraps a list of changes in one transaction and dispatches by collection state,
' marking all Unchanged after commit. The two list readers select either by sub-department IDs or
' by parent department IDs, and both use MapDataReaderToObject.
Imports WelviNo

Public Class WC_SubDepartmentManager

    ''' <summary>
    ''' Unlike the department insert, no timestamps are written. The value ExecuteInsertCommand
    ''' returns becomes SubDepartmentID.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_SubDepartment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Insert Into SubDepartment(DepartmentID, SubDepartment, Descr)VALUES(" & obj.DepartmentID.ToString & ", " & WC_Data.GetStringSQLValue(obj.SubDepartment, 50) & ", " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ")"
            Dim MyWCData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                obj.SubDepartmentID = MyWCData.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.SubDepartmentID = MyWCData.ExecuteInsertCommand(Sql)
            End If
            MyWCData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Matches on SubDepartmentID but also rewrites DepartmentID, so changing obj.DepartmentID
    ''' moves the row under another department.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_SubDepartment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Update SubDepartment Set DepartmentID = " + obj.DepartmentID.ToString + ", SubDepartment = " & WC_Data.GetStringSQLValue(obj.SubDepartment, 50) & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & " Where SubDepartmentID = " + obj.SubDepartmentID.ToString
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

    Public Sub Delete(ByVal obj As WC_SubDepartment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Delete From SubDepartment Where SubDepartmentID = " + obj.SubDepartmentID.ToString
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
    ''' Follows the department Save: one ReadUncommitted transaction, ID 0 forces Added, and
    ''' Unchanged objects are skipped. States reset only after Commit, and any failure goes to
    ''' RollBackTransaction, which rolls back and throws.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_SubDepartment))
        Dim MyWCData As New WC_Data("")
        MyWCData.Connection.Open()
        Dim Tran As SqlClient.SqlTransaction = MyWCData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_SubDepartment In objCollection
                If obj.SubDepartmentID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, MyWCData.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, MyWCData.Connection, Tran)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, MyWCData.Connection, Tran)
                End Select
            Next
            Tran.Commit()
            For Each obj As WC_SubDepartment In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Tran, ex)
        Finally
            MyWCData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' With no IDs it returns an empty list without querying. Otherwise rows come back in whatever
    ''' order the server returns, and unlike the department loader no placeholder item is added.
    ''' </summary>
    Public Function GetSubDepartmentList(ByVal SubDepartmentIDs As List(Of Integer)) As List(Of WC_SubDepartment)
        Dim l As New List(Of WC_SubDepartment)
        Dim MyWCData As New WC_Data("")
        Try
            If SubDepartmentIDs.Count > 0 Then
                Dim Sql As String = "Select * From SubDepartment Where SubDepartmentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(SubDepartmentIDs) & ")"
                MyWCData.OpenDataReader(Sql)
                Do While MyWCData.DataReader.Read
                    Dim k As New WC_SubDepartment
                    MapDataReaderToObject(MyWCData.DataReader, k)
                    ' Called right after mapping, so the values it records are the ones just read
                    ' from the row.
                    k.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    l.Add(k)
                Loop
                MyWCData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            MyWCData.Dispose()
        End Try
        Return l
    End Function

    ''' <summary>
    ''' Selects every sub-department whose DepartmentID is in the list, so one call gathers the
    ''' children of several departments. An empty list yields an empty result.
    ''' </summary>
    Public Function GetSubDepartmentByDepartmentList(ByVal DepartmentIDs As List(Of Integer)) As List(Of WC_SubDepartment)
        Dim l As New List(Of WC_SubDepartment)
        Dim MyWCData As New WC_Data("")
        Try
            If DepartmentIDs.Count > 0 Then
                Dim Sql As String = "Select * From SubDepartment Where DepartmentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(DepartmentIDs) & ")"
                MyWCData.OpenDataReader(Sql)
                Do While MyWCData.DataReader.Read
                    Dim k As New WC_SubDepartment
                    MapDataReaderToObject(MyWCData.DataReader, k)
                    k.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    l.Add(k)
                Loop
                MyWCData.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            MyWCData.Dispose()
        End Try
        Return l
    End Function

    ''' <summary>
    ''' An instance method, unlike the Shared department mapper. It copies only the columns the
    ''' reader has and expects the reader to be on a row already.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_SubDepartment)
        If WC_Data.DataReaderHasColumn("SubDepartmentID", DataReader) = True Then
            obj.SubDepartmentID = WC_Data.GetDataReaderItemValue("SubDepartmentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DepartmentID", DataReader) = True Then
            obj.DepartmentID = WC_Data.GetDataReaderItemValue("DepartmentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("SubDepartment", DataReader) = True Then
            obj.SubDepartment = WC_Data.GetDataReaderItemValue("SubDepartment", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
    End Sub

End Class
