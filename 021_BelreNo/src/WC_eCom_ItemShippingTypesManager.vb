''' <summary>
''' Stores per-item shipping type settings in the eCom_ItemShippingTypes table and reads them back,
''' either as full WelviNo.WC_eCom_ItemShippingTypes objects or as name/ID pairs for one item.
''' Insert, Update and Delete turn one object into a literal SQL statement. Numbers are written with
''' ToString and the two text fields go through WC_Data.GetStringSQLValue. Each statement runs on a
''' fresh WC_Data layer, or in a caller's transaction when one is passed. Save runs a list through
''' those three in a single transaction, steered by ObjectCollectionState. The list loaders read
''' rows and fill objects through MapDataReaderToObject.
''' </summary>
Public Class WC_eCom_ItemShippingTypesManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The new key returned by ExecuteInsertCommand is written to obj.ItemShippingTypeID, which is
    ''' what makes Save treat the object as existing afterwards.
    ''' </summary>
    Public Sub Insert(obj As WelviNo.WC_eCom_ItemShippingTypes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' ShippingUnitLabel and Formula pass through GetStringSQLValue with a per-column
            ' number, 150 and 1073741823, while the numeric fields are appended with ToString.
            Dim Sql As String = "Insert Into eCom_ItemShippingTypes(ItemID, ShippingTypeID, ShippingUnits, ShippingUnitLabel, FixedAmount, VariableAmount, Formula)VALUES(" & obj.ItemID.ToString() & ", " & obj.ShippingTypeID.ToString() & ", " & obj.ShippingUnits.ToString() & ", " & WC_Data.GetStringSQLValue(obj.ShippingUnitLabel, 150) & ", " & obj.FixedAmount.ToString() & ", " & obj.VariableAmount.ToString() & ", " & WC_Data.GetStringSQLValue(obj.Formula, 1073741823) & ")"

            Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
            ' A supplied connection means Save is driving, so the statement must use that
            ' transaction to commit or roll back with the batch.
            If TransactionConnection IsNot Nothing Then
                obj.ItemShippingTypeID = DataAccessLayer.ExecuteInsertCommand(Sql, TransactionConnection, TransactionObject)
            Else
                obj.ItemShippingTypeID = DataAccessLayer.ExecuteInsertCommand(Sql, Nothing, Nothing)
            End If
            DataAccessLayer.Dispose() 'Dispose datalayer
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every data column, both text fields included, on the row matched by
    ''' obj.ItemShippingTypeID; the key itself is never updated.
    ''' </summary>
    Public Sub Update(obj As WelviNo.WC_eCom_ItemShippingTypes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Update eCom_ItemShippingTypes Set ItemID = " & obj.ItemID.ToString() & ", ShippingTypeID = " & obj.ShippingTypeID.ToString() & ", ShippingUnits = " & obj.ShippingUnits.ToString() & ", ShippingUnitLabel = " & WC_Data.GetStringSQLValue(obj.ShippingUnitLabel, 150) & ", FixedAmount = " & obj.FixedAmount.ToString() & ", VariableAmount = " & obj.VariableAmount.ToString() & ", Formula = " & WC_Data.GetStringSQLValue(obj.Formula, 1073741823) & " Where ItemShippingTypeID = " & obj.ItemShippingTypeID.ToString()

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

    ''' <summary>
    ''' Only obj.ItemShippingTypeID matters here; the other fields are ignored.
    ''' </summary>
    Public Sub Delete(obj As WelviNo.WC_eCom_ItemShippingTypes, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim Sql As String = "Delete From eCom_ItemShippingTypes Where ItemShippingTypeID = " & obj.ItemShippingTypeID.ToString()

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
    ''' Runs every insert, update and delete for the list on one connection and transaction owned by
    ''' this method, then resets states only after a successful commit.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WelviNo.WC_eCom_ItemShippingTypes))
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        DataAccessLayer.Connection.Open()
        ' The connection must be opened before BeginTransaction can be called; the transaction
        ' uses ReadUncommitted isolation.
        Dim tnx As SqlClient.SqlTransaction = DataAccessLayer.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            'Loop through records - insert, update delete
            For Each obj As WelviNo.WC_eCom_ItemShippingTypes In objCollection
                ' A zero key forces Added whatever the object's state, so an object marked
                ' Modified with ID 0 is inserted, not updated.
                If obj.ItemShippingTypeID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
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
            ' If any statement throws, control skips both the commit and the reset loop, so the
            ' objects keep their pending states.
            tnx.Commit()
            'Set state to NoAction after commiting data.
            For Each obj As WelviNo.WC_eCom_ItemShippingTypes In objCollection
                ' Removed objects are not taken out of the list; they are only marked Unchanged.
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' The caught exception is handed with the transaction to RollBackTransaction rather
            ' than rethrown here.
            WC_SQLTransaction.RollBackTransaction(tnx, ex)
        Finally
            DataAccessLayer.Dispose() 'Dispose datalayer
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the rows whose ItemShippingTypeID is in the list with one IN query; keys with no row
    ''' simply produce no object.
    ''' </summary>
    Public Function GeteCom_ItemShippingTypesList(ItemShippingTypeIDs As List(Of Integer)) As List(Of WelviNo.WC_eCom_ItemShippingTypes)
        Dim ObjCollection As New List(Of WelviNo.WC_eCom_ItemShippingTypes)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' No query runs for an empty list, since IN () would be invalid SQL; an empty
            ' collection comes back.
            If ItemShippingTypeIDs.Count > 0 Then
                Dim Sql As String = "Select * From eCom_ItemShippingTypes Where ItemShippingTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemShippingTypeIDs, False) & ")"
                DataAccessLayer.OpenDataReader(Sql, CommandType.Text, Nothing)
                Do While DataAccessLayer.DataReader.Read
                    Dim obj As New WelviNo.WC_eCom_ItemShippingTypes
                    MapDataReaderToObject(DataAccessLayer.DataReader, obj)
                    ' Run after MapDataReaderToObject so the snapshot records the loaded values.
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
    ''' Returns one name/value pair per shipping type set up for the item, with the shipping type
    ''' name as Name and the item-specific key as Value.
    ''' </summary>
    Public Function GeteCom_ItemShippingTypesListByItemID(ItemID As Integer) As List(Of WelviNo.WC_NameValue)
        Dim ObjCollection As New List(Of WelviNo.WC_NameValue)
        Dim DataAccessLayer As WC_Data = InitializeDataAccessLayer()
        Try
            ' The inner join drops item rows whose ShippingTypeID has no match in
            ' eCom_ShippingType, and the sort is by Descr even though ShippingType is what gets
            ' returned.
            Dim Sql As String = "Select eCom_ShippingType.ShippingType, eCom_ItemShippingTypes.ItemShippingTypeID From eCom_ItemShippingTypes Inner Join eCom_ShippingType On eCom_ItemShippingTypes.ShippingTypeID = eCom_ShippingType.ShippingTypeID Where eCom_ItemShippingTypes.ItemID = " & ItemID.ToString() & " Order By eCom_ShippingType.Descr ASC"
            DataAccessLayer.OpenDataReader(Sql, CommandType.Text, Nothing)
            Do While DataAccessLayer.DataReader.Read
                Dim obj As New WelviNo.WC_NameValue()
                ' Ordinal reads depend on the select order, ShippingType then ItemShippingTypeID;
                ' GetString throws if the name is NULL.
                obj.Name = DataAccessLayer.DataReader.GetString(0)
                obj.Value = DataAccessLayer.DataReader.GetInt32(1)
                ObjCollection.Add(obj)
            Loop
            ' An item with no configured types yields an empty list.
            DataAccessLayer.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessLayer.Dispose() 'Dispose datalayer
        End Try
        Return ObjCollection
    End Function

    ''' <summary>
    ''' Each column is copied only if the reader contains it, so a select without, say, Formula
    ''' leaves obj.Formula unchanged; text columns use CStr, numeric ones CInt or CDbl.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WelviNo.WC_eCom_ItemShippingTypes)
        If WC_Data.DataReaderHasColumn("ItemShippingTypeID", DataReader) = True Then
            obj.ItemShippingTypeID = CInt(WC_Data.GetDataReaderItemValue("ItemShippingTypeID", DataReader))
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
        If WC_Data.DataReaderHasColumn("ShippingUnitLabel", DataReader) = True Then
            obj.ShippingUnitLabel = CStr(WC_Data.GetDataReaderItemValue("ShippingUnitLabel", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("FixedAmount", DataReader) = True Then
            obj.FixedAmount = CDbl(WC_Data.GetDataReaderItemValue("FixedAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("VariableAmount", DataReader) = True Then
            obj.VariableAmount = CDbl(WC_Data.GetDataReaderItemValue("VariableAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Formula", DataReader) = True Then
            obj.Formula = CStr(WC_Data.GetDataReaderItemValue("Formula", DataReader))
        End If
    End Sub

End Class
