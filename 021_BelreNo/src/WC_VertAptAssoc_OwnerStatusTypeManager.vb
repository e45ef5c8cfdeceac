' Saves and loads rows of the VertAptAssoc_OwnerStatusType table for
' WC_VertAptAssoc_OwnerStatusType objects by building SQL text and passing it to a WC_Data
' instance obtained from InitializeDataAccessLayer. Insert, Update and Delete each run one
' statement, and they join the manager's TransactionConnection and TransactionObject whenever
' TransactionConnection is set, passing Nothing for both otherwise. Save fills those two fields
' with a newly opened connection and its transaction, sends each object to Insert, Update or
' Delete according to its ObjectCollectionState, commits, and only then marks the objects
' Unchanged. Both fetch methods fill objects through MapDataReaderToObject and record the loaded
' values as each object's original values.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_VertAptAssoc_OwnerStatusTypeManager
    Inherits WC_DataManagerBase

#Region "Insert / Update Data Methods"
#Region "Insert"
    ''' <summary>
    ''' ExecuteInsertCommand returns the new row's key, which is written back into obj.Id; a later
    ''' Save then sees a non-zero Id and no longer forces the object to Added.
    ''' </summary>
    Public Sub Insert(obj As WC_VertAptAssoc_OwnerStatusType)
        Try
            ' Id is not in the column list because its value comes back from ExecuteInsertCommand.
            ' Name and Description become SQL literals through GetStringSQLValue with the length
            ' arguments 150 and 254.
            Dim SQL As String = "Insert Into VertAptAssoc_OwnerStatusType(Name, Description)" & _
                "VALUES(" & _
                WC_Data.GetStringSQLValue(obj.Name, 150) & ", " & _
                WC_Data.GetStringSQLValue(obj.Description, 254) & _
            ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' Inside Save, this runs on Save's connection and transaction, so a later failure in
            ' the batch rolls this insert back too. A direct call outside Save passes Nothing for
            ' both.
            If Not Me.TransactionConnection Is Nothing Then
                obj.Id = DataAccessLayer.ExecuteInsertCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                obj.Id = DataAccessLayer.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Update"
    Public Sub Update(obj As WC_VertAptAssoc_OwnerStatusType)
        Try
            ' The row is found by obj.Id alone. Save never reaches this with Id 0, because it
            ' reclassifies such objects as Added first.
            Dim SQL As String = "Update VertAptAssoc_OwnerStatusType Set Name = " & WC_Data.GetStringSQLValue(obj.Name, 150) & ", Description = " & WC_Data.GetStringSQLValue(obj.Description, 254) & " Where Id = " & obj.Id.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Delete"
    Public Sub Delete(obj As WC_VertAptAssoc_OwnerStatusType)
        Try
            ' Only obj.Id is used here; Name and Description play no part in the delete.
            Dim SQL As String = "Delete From VertAptAssoc_OwnerStatusType Where Id = " & obj.Id.ToString

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If Not Me.TransactionConnection Is Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(SQL, Me.TransactionConnection, Me.TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Save"
    Public Sub Save(objCollection As List(Of WC_VertAptAssoc_OwnerStatusType))
        'DO NOT INVOKE OTHER MANAGERS WITHIN THIS TRANSACTION AS IT WILL BREAK THE TRANSACTION...THIS MUST BE USED ALONE

        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        ' The connection must be open before BeginTransaction can start a transaction on it.
        Dim Transaction As SqlTransaction = DataAccessLayer.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)
        Try
            'SET THIS MANAGERS TRANSACTION CONNECTION & OBJECT
            Me.TransactionConnection = DataAccessLayer.Connection
            ' Insert, Update and Delete test these two fields, so every statement in the loop
            ' below joins this one transaction.
            Me.TransactionObject = Transaction

            For Each obj In objCollection
                ' An Id of 0 overrides any existing state. For example, an object marked Removed
                ' with Id 0 is inserted, not deleted.
                If obj.Id = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Any state that matches no Case, such as Unchanged, sends nothing to the database
                ' for that object.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next
            'COMMIT TRANSACTION
            Transaction.Commit()

            'IF WE RECEIVE NO ERRORS SET UNCHANGED STATE
            For Each obj In objCollection
                ' States are reset only after Commit succeeds. If anything fails, the catch runs
                ' instead, and the objects keep their pending states.
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            'ROLLBACK TRANSACTION IN EVENT OF ERROR
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' This runs after either a commit or a rollback, so the access layer and its
            ' connection are released on both paths.
            DataAccessLayer.Dispose()
        End Try
    End Sub
#End Region
#End Region

#Region "Fetch Data Methods"
    ''' <summary>
    ''' Returns one object per row. An empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Function GetVertAptAssoc_OwnerStatusTypeList() As List(Of WC_VertAptAssoc_OwnerStatusType)
        Dim Collection As New List(Of WC_VertAptAssoc_OwnerStatusType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            Dim SQL As String = "Select * From VertAptAssoc_OwnerStatusType"
            DataAccessLayer.OpenDataReader(SQL, CommandType.Text, Nothing)
            While DataAccessLayer.DataReader.Read
                Dim obj As New WC_VertAptAssoc_OwnerStatusType
                MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                ' Records the just-mapped values as the object's original values, so a freshly
                ' loaded object starts out matching the database row.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                Collection.Add(obj)
            End While
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return Collection
    End Function

    Public Function GetVertAptAssoc_OwnerStatusTypeList(Ids As List(Of Integer)) As List(Of WC_VertAptAssoc_OwnerStatusType)
        Dim Collection As New List(Of WC_VertAptAssoc_OwnerStatusType)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty Ids list skips the query, since "in ()" is not valid SQL, and the method
            ' returns an empty list.
            If Ids.Count > 0 Then
                Dim SQL As String = "Select * From VertAptAssoc_OwnerStatusType Where Id in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Ids, False) & ")"
                DataAccessLayer.OpenDataReader(SQL, CommandType.Text, Nothing)
                While DataAccessLayer.DataReader.Read
                    Dim obj As New WC_VertAptAssoc_OwnerStatusType
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    Collection.Add(obj)
                End While
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose()
        End Try
        Return Collection
    End Function
#End Region

#Region "Generic Helper Methods"
    ''' <summary>
    ''' Each property is set only when the reader has a column of that name. A query that returns
    ''' fewer columns leaves the other properties as they were.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlDataReader, obj As WC_VertAptAssoc_OwnerStatusType)
        If WC_Data.DataReaderHasColumn("Id", DataReader) = True Then obj.Id = CType(WC_Data.GetDataReaderItemValue("Id", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.Name = CType(WC_Data.GetDataReaderItemValue("Name", DataReader), String)
        If WC_Data.DataReaderHasColumn("Description", DataReader) = True Then obj.Description = CType(WC_Data.GetDataReaderItemValue("Description", DataReader), String)
    End Sub
#End Region
End Class
