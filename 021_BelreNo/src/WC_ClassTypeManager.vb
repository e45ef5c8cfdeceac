' Stores ClassType records in the ClassType table and reads them back as WC_ClassType objects. It
' follows the same pattern as the other data managers, but gets its WC_Data from
' InitializeDataAccessLayer. Insert, Update and Delete read the TransactionConnection and
' TransactionObject members, which are not declared in this class, instead of taking them as
' parameters. Save and SaveTypesInBatch assign those members before calling them, so every
' statement joins the batch transaction, and they then commit or call
' WC_SQLTransaction.RollBackTransaction. Four readers return objects filled by
' MapDataReaderToObject: a list by IDs, all rows, a pick list with a leading None entry, and a
' single row by ID.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_ClassTypeManager
    Inherits WC_DataManagerBase

    Public Sub Insert(ByVal obj As WC_ClassType)
        Try
            ' ClassType is passed to GetStringSQLValue with 256 and Descr with 512, the same
            ' arguments Update uses, so the two statements should be changed together.
            Dim sql As String = "Insert Into ClassType(ClassType, Descr)" &
                                "VALUES(" & WC_Data.GetStringSQLValue(obj.ClassType, 256) & ", " &
                                            WC_Data.GetStringSQLValue(obj.Descr, 512) & ")"

            Dim dao As WC_Data = InitializeDataAccessLayer()

            ' The TransactionConnection member is set only by the batch methods here. When it is
            ' Nothing, the statement runs without a transaction.
            If Not TransactionConnection Is Nothing Then
                ' The value returned by ExecuteInsertCommand becomes ClassTypeID, so Update or
                ' Delete can later find the inserted row.
                obj.ClassTypeID = dao.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
            Else
                obj.ClassTypeID = dao.ExecuteInsertCommand(sql, Nothing, Nothing)
            End If

            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Update(ByVal obj As WC_ClassType)
        Try
            ' Both text columns are rewritten, and the row is found by ClassTypeID, which is never
            ' changed.
            Dim sql As String = "Update ClassType Set ClassType = " & WC_Data.GetStringSQLValue(obj.ClassType, 256) & ", " &
                                        "Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 512) & " " &
                                "Where ClassTypeID = " & obj.ClassTypeID.ToString

            Dim dao As WC_Data = InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                dao.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                dao.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As WC_ClassType)
        Try
            Dim sql As String = "Delete From ClassType Where ClassTypeID = " & obj.ClassTypeID.ToString

            Dim dao As WC_Data = InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                dao.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                dao.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Deletes by a bare ID for callers that have no loaded WC_ClassType, using the same statement
    ''' as Delete.
    ''' </summary>
    Public Function DeleteByTypeID(ByVal TypeID As Integer)
        Dim bSuccess As Boolean = False
        Try
            Dim sql As String = "Delete From ClassType Where ClassTypeID = " & TypeID.ToString

            Dim dao As WC_Data = InitializeDataAccessLayer()

            If Not TransactionConnection Is Nothing Then
                dao.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
                bSuccess = True
            Else
                dao.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            dao.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return bSuccess
    End Function


    ''' <summary>
    ''' The members must be assigned before the loop, because Insert, Update and Delete find the
    ''' transaction only through them.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_ClassType))
        Dim dao As WC_Data = InitializeDataAccessLayer()
        dao.Connection.Open()

        Dim SqlTransactionObject As SqlTransaction = dao.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            TransactionConnection = dao.Connection
            TransactionObject = SqlTransactionObject

            For Each obj As WC_ClassType In objCollection
                ' An ID of 0 forces an insert whatever the stored state is. Unchanged objects
                ' match no Case and are skipped.
                If obj.ClassTypeID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj)
                End Select

            Next
            ' States are reset only after the commit, so a failure leaves every object's state as
            ' it was.
            SqlTransactionObject.Commit()
            For Each obj As WC_ClassType In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SqlTransactionObject, ex)
        Finally

            dao.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Save, this method ignores the stored states and decides by ID alone. For example, ID
    ''' 5 is updated even if Unchanged, while ID 0 or a negative ID is inserted. Objects marked
    ''' Removed are never deleted, and the states set here are not reset after the commit.
    ''' </summary>
    Public Function SaveTypesInBatch(ByVal objCollection As List(Of WC_ClassType))
        Dim dao As WC_Data = InitializeDataAccessLayer()
        dao.Connection.Open()

        Dim SqlTransactionObject As SqlTransaction = dao.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Dim bSuccess As Boolean = False
        Try
            TransactionConnection = dao.Connection
            TransactionObject = SqlTransactionObject

            For Each obj As WC_ClassType In objCollection
                If obj.ClassTypeID > 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                Else
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj)
                End Select
            Next
            SqlTransactionObject.Commit()
            ' bSuccess turns True only after the commit succeeds. If control reaches the return
            ' after a failure, the result is False.
            bSuccess = True
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(SqlTransactionObject, ex)
        Finally
            dao.Dispose()
        End Try
        Return bSuccess
    End Function

    Public Function GetClassTypeList(ByVal ClassTypeIDs As List(Of Integer)) As List(Of WC_ClassType)
        Dim ClassTypeList As New List(Of WC_ClassType)

        Dim dao As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty ID list returns an empty list without querying, which avoids sending an
            ' empty IN () list that SQL Server rejects.
            If ClassTypeIDs.Count > 0 Then
                Dim sql As String
                sql = "Select * From ClassType Where ClassTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ClassTypeIDs, False) & ")"
                dao.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While dao.DataReader.Read
                    Dim obj As New WC_ClassType
                    MapDataReaderToObject(dao.DataReader, obj)
                    ' Records the loaded values as the object's original property values.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ClassTypeList.Add(obj)
                Loop
                dao.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            dao.Dispose()
        End Try

        Return ClassTypeList
    End Function

    ''' <summary>
    ''' This overload, with no argument, returns every row sorted by ClassType in ascending order.
    ''' </summary>
    Public Function GetClassTypeList() As List(Of WC_ClassType)
        Dim ClassTypeList As New List(Of WC_ClassType)

        Dim dao As WC_Data = InitializeDataAccessLayer()
        Try

            Dim sql As String = "Select * From ClassType Order By ClassType ASC"
            dao.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While dao.DataReader.Read
                Dim obj As New WC_ClassType
                MapDataReaderToObject(dao.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ClassTypeList.Add(obj)
            Loop
            dao.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            dao.Dispose()
        End Try

        Return ClassTypeList
    End Function

    Public Function GetClassTypePickList() As List(Of WC_ClassType)
        Dim ClassTypeList As New List(Of WC_ClassType)

        Dim dao As WC_Data = InitializeDataAccessLayer()
        Try

            Dim sql As String = "Select * From ClassType Order By ClassType ASC"
            dao.OpenDataReader(sql, CommandType.Text, Nothing)

            'first add a none option
            Dim none As New WC_ClassType
            ' The None entry is built in code before any row is read, so it is always first, with
            ' ID 0. It is not loaded from the table, and no original values are recorded for it.
            none.ClassTypeID = 0
            none.ClassType = "None"
            ClassTypeList.Add(none)

            Do While dao.DataReader.Read
                Dim obj As New WC_ClassType
                MapDataReaderToObject(dao.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ClassTypeList.Add(obj)
            Loop
            dao.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            dao.Dispose()
        End Try

        Return ClassTypeList
    End Function


    ''' <summary>
    ''' Every matching row is mapped into the same object, so if more than one row came back the
    ''' last would win. When no row matches, a new empty WC_ClassType is returned instead of
    ''' Nothing.
    ''' </summary>
    Public Function GetClassTypeByID(ByVal ClassTypeID As Integer) As WC_ClassType
        Dim dao As WC_Data = InitializeDataAccessLayer()
        Dim obj As New WC_ClassType

        Try
            Dim sql As String = "Select * From ClassType Where ClassTypeID = " & ClassTypeID.ToString
            dao.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While dao.DataReader.Read
                MapDataReaderToObject(dao.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop
            dao.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dao.Dispose()
        End Try

        Return obj
    End Function


    ''' <summary>
    ''' Each column is copied only if the reader has it. Properties with no matching column keep
    ''' their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_ClassType)
        If WC_Data.DataReaderHasColumn("ClassTypeID", DataReader) = True Then
            obj.ClassTypeID = CType(WC_Data.GetDataReaderItemValue("ClassTypeID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ClassType", DataReader) = True Then
            obj.ClassType = CType(WC_Data.GetDataReaderItemValue("ClassType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        End If
    End Sub

End Class
