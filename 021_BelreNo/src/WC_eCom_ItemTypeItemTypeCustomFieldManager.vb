' Stores and loads the link rows in eCom_ItemTypeItemTypeCustomField that attach custom fields to
' item types with a display order. Insert, Update and Delete each build SQL and bind integer
' parameters through WC_Data. When TransactionConnection is set they run inside that shared
' transaction, which Save sets up before it sends each object to the matching method by its
' ObjectCollectionState. The list loaders read rows, map columns, then attach related item types
' and custom fields in one batch when the Include flags are on. SaveCustomFieldsToItemType turns a
' wanted, ordered field list into added, modified and removed links and hands them to Save.
Imports WelviNo

Public Class WC_eCom_ItemTypeItemTypeCustomFieldManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' When True, MapDataReaderToObject skips attaching related objects for a single row, so the
    ''' loaders can read every row first and then make one batched MapIncludedToObjects call.
    ''' </summary>
    Dim mbol_deferIncludedDataMappings As Boolean = False

    ''' <summary>
    ''' When True, MapIncludedToObjects fetches and sets the ItemType reference for each link from
    ''' its ECOM_ItemTypeID.
    ''' </summary>
    Property IncludeItemTypeInDataMapping As Boolean = False

    ''' <summary>
    ''' When True, MapIncludedToObjects fetches and sets the ItemTypeCustomField reference for each
    ''' link from its ItemTypeCustomFieldID.
    ''' </summary>
    Property IncludeItemTypeCustomFieldInDataMapping As Boolean = False

    ''' <summary>
    ''' Writes one link row and stores whatever ExecuteInsertCommand returns in the object's
    ''' ItemTypeItemTypeCustomFieldID.
    ''' </summary>
    Public Sub Insert(obj As WC_eCom_ItemTypeItemTypeCustomField)

        Try

            Dim dispOrderVal As String = obj.DisplayOrder.ToString

            ' A negative DisplayOrder asks the database to put the row last for its item type. The
            ' subquery takes the highest existing DisplayOrder plus one, or 1 when the item type
            ' has no rows. For example, existing orders 0, 1 and 2 give 3.
            If obj.DisplayOrder < 0 Then
                dispOrderVal = "(Select isNull(Max(DisplayOrder) + 1, 1) From eCom_ItemTypeItemTypeCustomField Where ECOM_ItemTypeID = " & obj.ECOM_ItemTypeID.ToString & ")"
            End If
            ' DisplayOrder goes into the SQL text, as either the number or the subquery, rather
            ' than as a bound parameter, because the subquery form has to be evaluated by the
            ' database.
            Dim strSQL As String = "Insert Into eCom_ItemTypeItemTypeCustomField(ItemTypeCustomFieldID, ECOM_ItemTypeID, DisplayOrder)VALUES(@ItemTypeCustomFieldID, @ECOM_ItemTypeID, " & dispOrderVal & ")"

            Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

            obj_DataAccess.AddParameterToSQLCommand("@ItemTypeCustomFieldID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@ECOM_ItemTypeID", SqlDbType.Int)

            obj_DataAccess.SetSQLCommandParameterValue("@ItemTypeCustomFieldID", obj.ItemTypeCustomFieldID)
            obj_DataAccess.SetSQLCommandParameterValue("@ECOM_ItemTypeID", obj.ECOM_ItemTypeID)

            ' Once a caller such as Save has set TransactionConnection, the insert joins that
            ' transaction. Otherwise no connection or transaction is passed.
            If TransactionConnection IsNot Nothing Then
                obj.ItemTypeItemTypeCustomFieldID = obj_DataAccess.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.ItemTypeItemTypeCustomFieldID = obj_DataAccess.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            obj_DataAccess.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites all three data columns of the row whose key matches
    ''' ItemTypeItemTypeCustomFieldID, so the object must carry the key of a stored row. Save sends
    ''' objects with key 0 to Insert, so they never reach here through Save.
    ''' </summary>
    Public Sub Update(obj As WC_eCom_ItemTypeItemTypeCustomField)

        Try

            Dim strSQL As String = "Update eCom_ItemTypeItemTypeCustomField Set ItemTypeCustomFieldID = @ItemTypeCustomFieldID, ECOM_ItemTypeID = @ECOM_ItemTypeID, DisplayOrder = @DisplayOrder Where ItemTypeItemTypeCustomFieldID = @ItemTypeItemTypeCustomFieldID"
            Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

            obj_DataAccess.AddParameterToSQLCommand("@ItemTypeItemTypeCustomFieldID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@ItemTypeCustomFieldID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@ECOM_ItemTypeID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@DisplayOrder", SqlDbType.Int)

            obj_DataAccess.SetSQLCommandParameterValue("@ItemTypeItemTypeCustomFieldID", obj.ItemTypeItemTypeCustomFieldID)
            obj_DataAccess.SetSQLCommandParameterValue("@ItemTypeCustomFieldID", obj.ItemTypeCustomFieldID)
            obj_DataAccess.SetSQLCommandParameterValue("@ECOM_ItemTypeID", obj.ECOM_ItemTypeID)
            obj_DataAccess.SetSQLCommandParameterValue("@DisplayOrder", obj.DisplayOrder)

            ' Uses the same transaction rule as Insert.
            If TransactionConnection IsNot Nothing Then
                obj_DataAccess.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj_DataAccess.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            obj_DataAccess.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes a link together with the stored item values for that custom field on that item type,
    ''' so unassigning a field also drops the data entered for it.
    ''' </summary>
    Public Sub Delete(obj As WC_eCom_ItemTypeItemTypeCustomField)

        Dim trans As SqlClient.SqlTransaction

        Try

            Dim strSQL As String = "Delete From eCom_ItemTypeItemTypeCustomField Where ItemTypeItemTypeCustomFieldID = @ItemTypeItemTypeCustomFieldID"
            ' Values are matched by the item type and custom field pair rather than by the link
            ' key, so every value row for that pair is deleted.
            Dim valDeleteSQL As String = "Delete From eCom_ItemTypeCustomFieldItemValue Where ItemTypeCustomFieldValueID in (select ItemTypeCustomFieldValueID from eCom_ItemTypeCustomFieldItemValue where ItemTypeID = @ECOM_ItemTypeID and ItemTypeCustomFieldID = @ItemTypeCustomFieldID)"
            ' Both statements run as one batch, values first and then the link row. They share one
            ' parameter set, which is why all three parameters are bound below even though each
            ' statement uses only some of them.
            Dim allSQL As String = String.Join(";", New List(Of String) From {valDeleteSQL, strSQL})
            Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

            obj_DataAccess.AddParameterToSQLCommand("@ItemTypeItemTypeCustomFieldID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@ECOM_ItemTypeID", SqlDbType.Int)
            obj_DataAccess.AddParameterToSQLCommand("@ItemTypeCustomFieldID", SqlDbType.Int)

            obj_DataAccess.SetSQLCommandParameterValue("@ItemTypeItemTypeCustomFieldID", obj.ItemTypeItemTypeCustomFieldID)
            obj_DataAccess.SetSQLCommandParameterValue("@ECOM_ItemTypeID", obj.ECOM_ItemTypeID)
            obj_DataAccess.SetSQLCommandParameterValue("@ItemTypeCustomFieldID", obj.ItemTypeCustomFieldID)

            ' Inside Save's transaction the batch joins it. On its own, Delete opens its
            ' connection and a ReadUncommitted transaction, so both deletes commit or fail
            ' together.
            If TransactionConnection IsNot Nothing Then
                obj_DataAccess.ExecuteDeleteCommand(allSQL, TransactionConnection, TransactionObject)
            Else
                obj_DataAccess.Connection.Open()
                trans = obj_DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                obj_DataAccess.ExecuteDeleteCommand(allSQL, obj_DataAccess.Connection, trans)
                trans.Commit()
            End If
            obj_DataAccess.Dispose()

        Catch ex As Exception

            ' trans is only assigned on the standalone path. On the shared path it stays Nothing,
            ' and the rethrown exception is left to the owner of the transaction.
            If trans IsNot Nothing Then WC_SQLTransaction.RollBackTransaction(trans, ex)

            ' A bare Throw keeps the original stack trace.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Saves a whole collection in one ReadUncommitted transaction, sending each object to Insert,
    ''' Update or Delete.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_eCom_ItemTypeItemTypeCustomField))
        Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

        obj_DataAccess.Connection.Open()
        Dim trans As SqlClient.SqlTransaction = obj_DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' Setting these shared fields makes Insert, Update and Delete run on this connection
            ' and transaction instead of their own.
            TransactionConnection = obj_DataAccess.Connection
            TransactionObject = trans
            For Each obj As WC_eCom_ItemTypeItemTypeCustomField In objCollection
                ' A zero key forces the Added state whatever the object had. For example, an
                ' object marked Removed with key 0 is inserted, not deleted.
                If obj.ItemTypeItemTypeCustomFieldID = 0 Then obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                ' Objects in any other state, such as UnChanged, are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj)
                End Select
            Next
            ' States are reset only after the commit succeeds. On failure the objects keep their
            ' states and the same collection can be saved again.
            trans.Commit()
            For Each obj As WC_eCom_ItemTypeItemTypeCustomField In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.UnChanged
            Next
        Catch ex As Exception
            ' The exception goes to RollBackTransaction and is not rethrown here, so what the
            ' caller sees depends on that method.
            WC_SQLTransaction.RollBackTransaction(trans, ex)
        Finally
            obj_DataAccess.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads links by their own keys. An empty key list returns an empty list without querying.
    ''' </summary>
    Public Function GeteCom_ItemTypeItemTypeCustomFieldList(ItemTypeItemTypeCustomFieldIDs As List(Of Integer)) As List(Of WC_eCom_ItemTypeItemTypeCustomField)

        Dim lst_eCom_ItemTypeItemTypeCustomFields As New List(Of WC_eCom_ItemTypeItemTypeCustomField)
        Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

        Try

            If ItemTypeItemTypeCustomFieldIDs.Count > 0 Then

                ' The helper turns the keys into the IN list. With no ORDER BY, rows come back in
                ' the database's order.
                Dim strSQL As String = "Select * From eCom_ItemTypeItemTypeCustomField Where ItemTypeItemTypeCustomFieldID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemTypeItemTypeCustomFieldIDs, False) & ")"
                ' Saves the caller's defer flag and forces it on, so that per-row mapping does not
                ' fetch related objects one row at a time. The flag is restored once the reader
                ' closes, before the single batched call.
                Dim defDataMap As Boolean = mbol_deferIncludedDataMappings
                mbol_deferIncludedDataMappings = True
                obj_DataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While obj_DataAccess.DataReader.Read
                    Dim rec As New WC_eCom_ItemTypeItemTypeCustomField
                    MapDataReaderToObject(obj_DataAccess.DataReader, rec)
                    lst_eCom_ItemTypeItemTypeCustomFields.Add(rec)
                End While
                obj_DataAccess.CloseDataReader()
                mbol_deferIncludedDataMappings = defDataMap
                MapIncludedToObjects(lst_eCom_ItemTypeItemTypeCustomFields)
                For Each eCom_ItemTypeItemTypeCustomField As WC_eCom_ItemTypeItemTypeCustomField In lst_eCom_ItemTypeItemTypeCustomFields
                    ' Records the loaded values, with references already attached, as each
                    ' object's original values.
                    eCom_ItemTypeItemTypeCustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                Next
            End If

        Catch ex As Exception
            Throw ex
        Finally
            obj_DataAccess.Dispose()
        End Try

        Return lst_eCom_ItemTypeItemTypeCustomFields

    End Function

    ''' <summary>
    ''' Wraps the single item type in a list for the multi-type loader.
    ''' </summary>
    Public Function GeteCom_ItemTypeItemTypeCustomFieldListForItemType(ItemTypeID As Integer) As List(Of WC_eCom_ItemTypeItemTypeCustomField)
        Return GeteCom_ItemTypeItemTypeCustomFieldListForItemTypes(New List(Of Integer) From {ItemTypeID})
    End Function

    ''' <summary>
    ''' Follows the same pattern as the key loader, but filters by item type and sorts by
    ''' DisplayOrder ascending. With several item types, their links are interleaved by order value.
    ''' </summary>
    Public Function GeteCom_ItemTypeItemTypeCustomFieldListForItemTypes(ItemTypeIDs As List(Of Integer)) As List(Of WC_eCom_ItemTypeItemTypeCustomField)

        Dim lst_eCom_ItemTypeItemTypeCustomFields As New List(Of WC_eCom_ItemTypeItemTypeCustomField)
        Dim obj_DataAccess As WC_Data = InitializeDataAccessLayer()

        Try

            If ItemTypeIDs.Count > 0 Then

                Dim strSQL As String = "Select * From eCom_ItemTypeItemTypeCustomField Where ECOM_ItemTypeID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(ItemTypeIDs, False) & ") order by DisplayOrder ASC"
                Dim defDataMap As Boolean = mbol_deferIncludedDataMappings
                mbol_deferIncludedDataMappings = True
                obj_DataAccess.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While obj_DataAccess.DataReader.Read
                    Dim rec As New WC_eCom_ItemTypeItemTypeCustomField
                    MapDataReaderToObject(obj_DataAccess.DataReader, rec)
                    lst_eCom_ItemTypeItemTypeCustomFields.Add(rec)
                End While
                obj_DataAccess.CloseDataReader()
                mbol_deferIncludedDataMappings = defDataMap
                MapIncludedToObjects(lst_eCom_ItemTypeItemTypeCustomFields)
                For Each eCom_ItemTypeItemTypeCustomField As WC_eCom_ItemTypeItemTypeCustomField In lst_eCom_ItemTypeItemTypeCustomFields
                    eCom_ItemTypeItemTypeCustomField.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                Next
            End If

        Catch ex As Exception
            Throw ex
        Finally
            obj_DataAccess.Dispose()
        End Try

        Return lst_eCom_ItemTypeItemTypeCustomFields

    End Function

    ''' <summary>
    ''' Copies only the columns present in the reader, so a narrower SELECT leaves the other
    ''' properties unchanged. Related objects are attached per row unless mapping is deferred.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, obj As WC_eCom_ItemTypeItemTypeCustomField)
        If WC_Data.DataReaderHasColumn("ItemTypeItemTypeCustomFieldID", DataReader) = True Then
            obj.ItemTypeItemTypeCustomFieldID = WC_Data.GetDataReaderItemValue("ItemTypeItemTypeCustomFieldID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ItemTypeCustomFieldID", DataReader) = True Then
            obj.ItemTypeCustomFieldID = WC_Data.GetDataReaderItemValue("ItemTypeCustomFieldID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ECOM_ItemTypeID", DataReader) = True Then
            obj.ECOM_ItemTypeID = WC_Data.GetDataReaderItemValue("ECOM_ItemTypeID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DisplayOrder", DataReader) = True Then
            obj.DisplayOrder = WC_Data.GetDataReaderItemValue("DisplayOrder", DataReader)
        End If
        If mbol_deferIncludedDataMappings = False Then
            MapIncludedToObjects(New List(Of WC_eCom_ItemTypeItemTypeCustomField) From {obj})
        End If
    End Sub

    ''' <summary>
    ''' Fills the ItemType and ItemTypeCustomField references for a batch of links with one fetch
    ''' per kind, matched by ID through dictionaries. Nothing or an empty list does nothing.
    ''' </summary>
    Public Sub MapIncludedToObjects(itemTypeItemTypeCustomFields As List(Of WC_eCom_ItemTypeItemTypeCustomField))

        If itemTypeItemTypeCustomFields IsNot Nothing AndAlso itemTypeItemTypeCustomFields.Count > 0 Then

            ' IDs of zero or below are left out, so unsaved links trigger no lookup. Duplicate IDs
            ' are kept in the list sent to the other managers.
            Dim itemTypeIDs As List(Of Integer) = (From ititcf In itemTypeItemTypeCustomFields
                                                   Where ititcf.ECOM_ItemTypeID > 0
                                                   Select ititcf.ECOM_ItemTypeID).ToList

            Dim customfieldIDs As List(Of Integer) = (From ititcf In itemTypeItemTypeCustomFields
                                                      Where ititcf.ItemTypeCustomFieldID > 0
                                                      Select ititcf.ItemTypeCustomFieldID).ToList

            'Get eCom_ItemType
            If IncludeItemTypeInDataMapping = True AndAlso itemTypeIDs.Count > 0 Then
                Dim obj_eComItemTypeManager As New WC_eCom_ItemTypeManager
                Dim eCom_ItemTypes As List(Of WC_eCom_ItemType) = obj_eComItemTypeManager.GeteCom_ItemTypeList(itemTypeIDs)
                If eCom_ItemTypes IsNot Nothing AndAlso eCom_ItemTypes.Count > 0 Then
                    Dim eComItemTypeDict As New Dictionary(Of Integer, WC_eCom_ItemType)
                    ' The indexer assignment lets a repeated ID overwrite the earlier entry
                    ' instead of throwing. A link whose ID was not returned keeps its current
                    ' reference.
                    eCom_ItemTypes.ForEach(Sub(it) eComItemTypeDict(it.ECOM_ItemTypeID) = it)
                    itemTypeItemTypeCustomFields.ForEach(Sub(ititcf)
                                                             If eComItemTypeDict.ContainsKey(ititcf.ECOM_ItemTypeID) Then
                                                                 ititcf.ItemType = eComItemTypeDict(ititcf.ECOM_ItemTypeID)
                                                             End If
                                                         End Sub)
                End If
            End If

            'Get ItemTypeCustomField
            If IncludeItemTypeCustomFieldInDataMapping = True AndAlso customfieldIDs.Count > 0 Then
                Dim obj_eComItemTypeCustomFieldManager As New WC_eCom_ItemTypeCustomFieldManager
                Dim eCom_ItemTypeCustomFields As List(Of WC_eCom_ItemTypeCustomField) = obj_eComItemTypeCustomFieldManager.GeteCom_ItemTypeCustomFieldList(customfieldIDs)
                If eCom_ItemTypeCustomFields IsNot Nothing AndAlso eCom_ItemTypeCustomFields.Count > 0 Then
                    Dim eComItemTypeCustomFieldDict As New Dictionary(Of Integer, WC_eCom_ItemTypeCustomField)
                    eCom_ItemTypeCustomFields.ForEach(Sub(cf) eComItemTypeCustomFieldDict(cf.ItemTypeCustomFieldID) = cf)
                    itemTypeItemTypeCustomFields.ForEach(Sub(ititcf)
                                                             If eComItemTypeCustomFieldDict.ContainsKey(ititcf.ItemTypeCustomFieldID) Then
                                                                 ititcf.ItemTypeCustomField = eComItemTypeCustomFieldDict(ititcf.ItemTypeCustomFieldID)
                                                             End If
                                                         End Sub)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Delegates to the ID overload using the item type's ECOM_ItemTypeID.
    ''' </summary>
    Public Sub SaveCustomFieldsToItemType(eComItemType As WC_eCom_ItemType, eComItemTypeCustomFieldsToAssign As List(Of WC_eCom_ItemTypeCustomField))
        SaveCustomFieldsToItemType(eComItemType.ECOM_ItemTypeID, eComItemTypeCustomFieldsToAssign)
    End Sub

    ''' <summary>
    ''' Makes the item type's stored links match the given field list. Fields in the list are kept
    ''' or added and numbered in list order, and fields left out are deleted along with their
    ''' values.
    ''' </summary>
    Public Sub SaveCustomFieldsToItemType(eComItemTypeID As Integer, eComItemTypeCustomFieldsToAssign As List(Of WC_eCom_ItemTypeCustomField))

        Dim eComItemTypeItemTypeCustomFields As List(Of WC_eCom_ItemTypeItemTypeCustomField) = GeteCom_ItemTypeItemTypeCustomFieldListForItemType(eComItemTypeID)

        ' Nothing is treated as an empty list, which ends with every existing link removed.
        If eComItemTypeCustomFieldsToAssign Is Nothing Then
            eComItemTypeCustomFieldsToAssign = New List(Of WC_eCom_ItemTypeCustomField)
        End If
        Dim ableItemTypeItemTypeCustomFieldDict As New Dictionary(Of Integer, WC_eCom_ItemTypeItemTypeCustomField)
        ' Existing links are indexed by custom field ID. If two links share a field, the later one
        ' wins, and the other stays marked Removed.
        eComItemTypeItemTypeCustomFields.ForEach(Sub(ititcf) ableItemTypeItemTypeCustomFieldDict(ititcf.ItemTypeCustomFieldID) = ititcf)
        ' Every existing link starts as Removed. The loop below switches those still wanted to
        ' Modified.
        eComItemTypeItemTypeCustomFields.ForEach(Sub(ititcf) ititcf.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed)

        Dim newOrder As New List(Of WC_eCom_ItemTypeItemTypeCustomField)
        For Each eComItemTypeCustomFieldToAssign As WC_eCom_ItemTypeCustomField In eComItemTypeCustomFieldsToAssign
            'Get / Set each item type item type custom field record.
            Dim assignedItemTypeItemTypeCustomField As WC_eCom_ItemTypeItemTypeCustomField
            ' A reused link keeps its key and goes to Update. A new link has key 0, which Save
            ' sends to Insert.
            If ableItemTypeItemTypeCustomFieldDict.ContainsKey(eComItemTypeCustomFieldToAssign.ItemTypeCustomFieldID) Then
                assignedItemTypeItemTypeCustomField = ableItemTypeItemTypeCustomFieldDict(eComItemTypeCustomFieldToAssign.ItemTypeCustomFieldID)
                assignedItemTypeItemTypeCustomField.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
            Else
                assignedItemTypeItemTypeCustomField = New WC_eCom_ItemTypeItemTypeCustomField
                assignedItemTypeItemTypeCustomField.ECOM_ItemTypeID = eComItemTypeID
                assignedItemTypeItemTypeCustomField.ItemTypeCustomFieldID = eComItemTypeCustomFieldToAssign.ItemTypeCustomFieldID
                assignedItemTypeItemTypeCustomField.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            End If

            'Make sure displ order is set for each of the item type item type customfields as the order that the field was added in.
            assignedItemTypeItemTypeCustomField.DisplayOrder = newOrder.Count
            ' DisplayOrder, set just above, is the list's count before this add, so fields A, B
            ' and C get 0, 1 and 2. Because these values are not negative, Insert uses them
            ' directly rather than the Max plus one subquery.
            newOrder.Add(assignedItemTypeItemTypeCustomField)
        Next

        ' Links still marked Removed go after the wanted ones, so Save deletes them in the same
        ' transaction.
        newOrder.AddRange(From ititcf In eComItemTypeItemTypeCustomFields Where WC_DataStructureBase.WC_ObjectCollectionState.Removed = ititcf.ObjectCollectionState)
        ' All adds, updates and deletes for this item type commit or roll back together in Save.
        Save(newOrder)

    End Sub

End Class
