''' <summary>
''' Stores item shipping options in the eCom_ItemShippingOption table and loads them back into
''' WelviNo.WC_eCom_ItemShippingOption objects. Insert, Update and Delete each build a literal SQL
''' statement from the object's fields. They run it through a new WC_Data layer, either standalone
''' or inside a connection and transaction that the caller supplies. Save uses that to send a whole
''' list through the three methods in one transaction, choosing by each object's
''' ObjectCollectionState. GeteCom_ItemShippingOptionList reads rows by key and fills each object
''' through MapDataReaderToObject.
''' </summary>
Public Class WC_eCom_ItemShippingOptionManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Writes the four field values as literals and stores the key returned by ExecuteInsertCommand
    ''' in obj.ItemShippingID, so the object is no longer zero-keyed afterwards.
    ''' </summary>
    Public Sub Insert(obj As WelviNo.WC_eCom_ItemShippingOption, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Insert Into eCom_ItemShippingOption(ItemID, ShippingTypeID, ShippingUnits, ShippingAmount)VALUES(" & obj.ItemID.ToString() & ", " & obj.ShippingTypeID.ToString() & ", " & obj.ShippingUnits.ToString() & ", " & obj.ShippingAmount.ToString() & ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' When Save passes its connection and transaction, the statement joins that batch and
            ' commits or rolls back with it; otherwise Nothing is passed for both.
            If TransactionConnection IsNot Nothing Then
                obj.ItemShippingID = DataAccessLayer.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.ItemShippingID = DataAccessLayer.ExecuteInsertCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose() 'Dispose datalayer
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites all four data columns of the row matched by obj.ItemShippingID, which is never
    ''' itself changed, so it must hold the stored row's key.
    ''' </summary>
    Public Sub Update(obj As WelviNo.WC_eCom_ItemShippingOption, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Update eCom_ItemShippingOption Set ItemID = " & obj.ItemID.ToString() & ", ShippingTypeID = " & obj.ShippingTypeID.ToString() & ", ShippingUnits = " & obj.ShippingUnits.ToString() & ", ShippingAmount = " & obj.ShippingAmount.ToString() & " Where ItemShippingID = " & obj.ItemShippingID.ToString()

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteUpdateCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose() 'Dispose datalayer
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(obj As WelviNo.WC_eCom_ItemShippingOption, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Delete From eCom_ItemShippingOption Where ItemShippingID = " & obj.ItemShippingID.ToString()

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                DataAccessLayer.ExecuteDeleteCommand(Sql, TransactionConnection, TransactionObject)
            Else
                DataAccessLayer.ExecuteDeleteCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose() 'Dispose datalayer
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a list in one transaction, dispatching each object by state to Insert, Update or
    ''' Delete on this method's own connection.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_eCom_ItemShippingOption))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        ' Opened here rather than in the per-row methods so every statement in the loop shares one
        ' connection and is covered by this transaction.
        Dim tnx As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            'Loop through records - insert, update delete
            For Each obj As WelviNo.WC_eCom_ItemShippingOption In objCollection
                ' A zero key overrides any other state, e.g. a never-saved object flagged Removed
                ' still gets inserted; Unchanged objects match no case and send nothing.
                If obj.ItemShippingID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                'update objects.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, DataAccessLayer.Connection, tnx)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, DataAccessLayer.Connection, tnx)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, DataAccessLayer.Connection, tnx)
                End Select
            Next
            ' Because the commit comes before the reset loop, any exception leaves every object's
            ' state as it was.
            tnx.Commit()
            'Set state to NoAction after commiting data.
            For Each obj As WelviNo.WC_eCom_ItemShippingOption In objCollection
                ' Removed objects stay in the list and become Unchanged like the rest, so the
                ' caller must drop them itself.
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The exception goes to RollBackTransaction with the transaction instead of being
            ' rethrown here.
            WC_SQLTransaction.RollBackTransaction(tnx, ex)
        Finally
            DataAccessLayer.Dispose() 'Dispose datalayer
        End Try
    End Sub

    Public Function GeteCom_ItemShippingOptionList(ItemShippingIDs As List(Of Integer)) As List(Of WelviNo.WC_eCom_ItemShippingOption)
        Dim ObjCollection As New List(Of WelviNo.WC_eCom_ItemShippingOption)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' An empty key list skips the query, since an empty IN () is invalid SQL, and returns
            ' an empty collection.
            If ItemShippingIDs.Count > 0 Then
                Dim Sql As String = "Select * From eCom_ItemShippingOption Where ItemShippingID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemShippingIDs, False) & ")"
                DataAccessLayer.OpenDataReader(Sql, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read
                    Dim obj As New WelviNo.WC_eCom_ItemShippingOption
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    ' Called after mapping so the snapshot holds the values just read.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjCollection.Add(obj)
                Loop
                DataAccessLayer.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose() 'Dispose datalayer
        End Try
        Return ObjCollection
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a narrower select leaves the
    ''' others untouched.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WelviNo.WC_eCom_ItemShippingOption)
        If WC_Data.DataReaderHasColumn("ItemShippingID", DataReader) = True Then
            obj.ItemShippingID = CInt(WC_Data.GetDataReaderItemValue("ItemShippingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ItemID", DataReader) = True Then
            obj.ItemID = CInt(WC_Data.GetDataReaderItemValue("ItemID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ShippingTypeID", DataReader) = True Then
            obj.ShippingTypeID = CInt(WC_Data.GetDataReaderItemValue("ShippingTypeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ShippingUnits", DataReader) = True Then
            obj.ShippingUnits = CDbl(WC_Data.GetDataReaderItemValue("ShippingUnits", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ShippingAmount", DataReader) = True Then
            obj.ShippingAmount = CDbl(WC_Data.GetDataReaderItemValue("ShippingAmount", DataReader))
        End If
    End Sub

End Class
