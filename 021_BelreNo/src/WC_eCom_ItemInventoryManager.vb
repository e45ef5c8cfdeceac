' Reads and writes eCom_ItemInventory rows, each holding an item ID and a quantity under its own
' InventoryID. Insert, Update and Delete each run one statement on a fresh data layer and join a
' caller's transaction when a connection is passed. Save feeds them from each object's
' ObjectCollectionState inside a single transaction and resets the states after the commit.
' GeteCom_ItemInventoryList loads rows by InventoryID through MapDataReaderToObject.
Imports WelviNo

Public Class WC_eCom_ItemInventoryManager
    Inherits WC_DataManagerBase

#Region "CRUD"

    ''' <summary>
    ''' The value returned by ExecuteInsertCommand becomes InventoryID, so a saved object is no
    ''' longer treated as new by Save. Only TransactionConnection is tested, and the transaction
    ''' object is passed through as given.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ItemInventory, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            ' Both values are written with ToString as bare numbers. InventoryID is left out of
            ' the insert and comes back from the command.
            sql = "Insert Into eCom_ItemInventory(ItemID, Quantity)VALUES(" & obj.ItemID.ToString & ", " & obj.Quantity.ToString & ")"

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    obj.InventoryID = .ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
                Else
                    obj.InventoryID = .ExecuteInsertCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites ItemID and Quantity on the row matched by InventoryID. The stored quantity
    ''' becomes obj.Quantity outright rather than being adjusted by a difference.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ItemInventory, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            sql = "Update eCom_ItemInventory Set ItemID = " & obj.ItemID.ToString & ", Quantity = " & obj.Quantity.ToString & " Where InventoryID = " & obj.InventoryID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteUpdateCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by InventoryID only; ItemID and Quantity on obj are not consulted.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ItemInventory, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            Dim sql As String
            sql = "Delete From eCom_ItemInventory Where InventoryID = " & obj.InventoryID.ToString

            With InitializeDataAccessLayer()

                If TransactionConnection IsNot Nothing Then
                    .ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
                Else
                    .ExecuteDeleteCommand(sql, Nothing, Nothing)
                End If

                .Dispose()

            End With

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Applies the list in order within one transaction on its own connection. For example, an
    ''' object with InventoryID 0 and Quantity 10 is inserted, one with InventoryID 4 marked
    ''' Modified is updated, and Unchanged objects are skipped.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_eCom_ItemInventory))

        Dim dalc As WC_Data

        dalc = InitializeDataAccessLayer()
        dalc.Connection.Open()
        Dim Transaction As SqlClient.SqlTransaction = dalc.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_eCom_ItemInventory In objCollection
                ' A zero InventoryID forces Added whatever the current state, so an unsaved object
                ' marked Removed is inserted.
                If obj.InventoryID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, dalc.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, dalc.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, dalc.Connection, Transaction)
                End Select
            Next
            ' States return to Unchanged only after the commit. On any failure the loop stops, the
            ' rollback helper receives the exception and the states stay pending.
            Transaction.Commit()
            'Set all the objects' object collection state to unchanged after the save is done
            For Each CurrentObject As WC_DataStructureBase In objCollection
                CurrentObject.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            ' The Finally block disposes the data layer that owns the transaction's connection, on
            ' success and on failure alike.
            dalc.Dispose()
        End Try
    End Sub
#End Region

#Region "Get Methods"

    ''' <summary>
    ''' Skips the query and returns an empty list when no IDs are given. IDs that are not found are
    ''' simply missing from the result.
    ''' </summary>
    Public Function GeteCom_ItemInventoryList(ByVal InventoryIDs As List(Of Integer)) As List(Of WC_eCom_ItemInventory)
        Dim dataList As New List(Of WC_eCom_ItemInventory)

        With InitializeDataAccessLayer()

            Try
                If InventoryIDs.Count > 0 Then
                    .OpenDataReader("Select * From eCom_ItemInventory Where InventoryID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(InventoryIDs, False) & ")", CommandType.Text, Nothing)
                    Do While .DataReader.Read()
                        Dim obj As New WC_eCom_ItemInventory
                        MapDataReaderToObject(.DataReader, obj)
                        obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                        dataList.Add(obj)
                    Loop
                    .CloseDataReader()
                End If
            Catch ex As Exception
                Throw ex
            Finally
                .Dispose()
            End Try
        End With

        Return dataList

    End Function

    ''' <summary>
    ''' Sets each property only when its column is present in the reader, leaving the others at
    ''' their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_eCom_ItemInventory)

        If WC_Data.DataReaderHasColumn("InventoryID", DataReader) = True Then
            obj.InventoryID = WC_Data.GetDataReaderItemValue("InventoryID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then
            obj.ItemID = WC_Data.GetDataReaderItemValue("ItemID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Quantity", DataReader) = True Then
            obj.Quantity = WC_Data.GetDataReaderItemValue("Quantity", DataReader)
        End If

    End Sub

#End Region

End Class
