''' <summary>
''' Saves and loads event fee rows in the EventFee table by building SQL text and running it through
''' WC_Data. Insert, Update and Delete each take an optional connection and transaction, which Save
''' passes in so that a whole list of fees is written in one transaction, with the action for each
''' item picked from its collection state. The read methods open a data reader and fill each fee
''' through MapDataReaderToObject, which also sums tax values from the fee's revenue item, then
''' record the loaded values as the object's originals. DeleteEventFeesNotSpecifiedForEvent trims an
''' event's fees down to a set of IDs to keep.
''' </summary>
Public Class WC_EventFeeManager
    Inherits WC_DataManagerBase

    Public Sub Insert(ByVal EventFee As WelviNo.WC_EventFee, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Both timestamps are set on the passed object itself before the statement is built, so
        ' the caller's instance carries the same creation and change times that are written to the
        ' row.
        EventFee.DateCreated = Date.Now.ToString
        EventFee.DateChanged = Date.Now.ToString
        Try
            ' FeeType, FeeSubType, Amount and ItemNum are concatenated without a formatting
            ' helper, so their string form goes into the statement as is; only the boolean, date
            ' and string fields pass through the base-class SQL value helpers.
            Dim SqlStatement As String = "INSERT INTO [EventFee] ([EventID],[FeeType],[FeeSubType],[IsFlat],[Amount],[DateCreated],[DateChanged],[CreatedBy],[ChangedBy],[Description],[ItemNum])" &
                "VALUES (" & EventFee.EventId.ToString & ", " & EventFee.FeeType & ", " & EventFee.FeeSubType & ", " & GetBooleanSQLValue(EventFee.IsFlat) & ", " & EventFee.Amount & ", " & GetDateSQLValueWithTime(EventFee.DateCreated) & ", " & GetDateSQLValueWithTime(EventFee.DateChanged) & ", " & GetStringSQLValue(EventFee.CreatedBy) & ", " & GetStringSQLValue(EventFee.ChangeBy) & ", " & GetStringSQLValue(EventFee.Description) & ", " & EventFee.ItemNum & ")"
            Dim WC_Data As WC_Data = New WC_Data("")
            ' When Save supplies a connection, the insert runs on it under the given transaction
            ' so it commits or rolls back with the rest of the batch; otherwise both are passed as
            ' Nothing.
            If TransactionConnection IsNot Nothing Then
                WC_Data.ExecuteInsertCommand(SqlStatement, TransactionConnection, TransactionObject)
            Else
                WC_Data.ExecuteInsertCommand(SqlStatement, Nothing, Nothing)
            End If
            WC_Data.Dispose()
        Catch
            Throw
        End Try
    End Sub

    Public Sub Update(ByVal EventFee As WelviNo.WC_EventFee, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only the change time is refreshed here; DateCreated and CreatedBy are left out of the
        ' SET list, so the values stored at insert time are kept.
        EventFee.DateChanged = Date.Now.ToString
        Try
            ' The row is matched by EventFeeId, while EventId is one of the columns being
            ' overwritten, so a fee can be moved to another event by changing EventId.
            Dim SqlStatement As String = "UPDATE [EventFee] SET [EventID] = " & EventFee.EventId & ",[FeeType] = " & EventFee.FeeType & ",[FeeSubType] = " & EventFee.FeeSubType & ",[IsFlat] = " & GetBooleanSQLValue(EventFee.IsFlat) & ",[Amount] = " & EventFee.Amount & ",[DateChanged] = " & GetDateSQLValueWithTime(EventFee.DateChanged) & ",[ChangedBy] = " & GetStringSQLValue(EventFee.ChangeBy) & ",[Description] = " & GetStringSQLValue(EventFee.Description) & ",[ItemNum] = " & EventFee.ItemNum & " Where [ID] = " & EventFee.EventFeeId.ToString
            Dim WC_Data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                WC_Data.ExecuteUpdateCommand(SqlStatement, TransactionConnection, TransactionObject)
            Else
                WC_Data.ExecuteUpdateCommand(SqlStatement, Nothing, Nothing)
            End If

            WC_Data.Dispose()
        Catch
            Throw
        End Try
    End Sub
    Public Sub Delete(ByVal EventFee As WelviNo.WC_EventFee, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only EventFeeId is used to find the row; none of the object's other values affect
            ' what is deleted.
            Dim SqlStatement As String = "Delete From EventFee Where ID = " & EventFee.EventFeeId
            Dim WC_Data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                WC_Data.ExecuteDeleteCommand(SqlStatement, TransactionConnection, TransactionObject)
            Else
                WC_Data.ExecuteDeleteCommand(SqlStatement, Nothing, Nothing)
            End If
            WC_Data.Dispose()
        Catch
            Throw
        End Try
    End Sub
    Public Sub DeleteEventFeesNotSpecifiedForEvent(ByVal EventID As Integer, ByVal EventFeeIdsToRetain As List(Of Integer))
        Try
            ' With an empty retain list no exclusion clause is added, so every fee of the event is
            ' removed: for event 5 and no IDs to keep, all EventFee rows with EventId 5 are
            ' deleted.
            Dim SqlStatement As String = "Delete From EventFee Where EventId = " & EventID.ToString
            If EventFeeIdsToRetain.Count > 0 Then
                ' With IDs to keep, the statement deletes the event's other fees, leaving only the
                ' rows whose IDs appear in the comma-separated list.
                SqlStatement += " And ID not In ( " & WC_ListHelper.ConvertListToCommaSeperatedString(EventFeeIdsToRetain, False) & ")"
            End If
            Dim WC_Data As WC_Data = InitializeDataAccessLayer()
            If TransactionConnection IsNot Nothing Then
                WC_Data.ExecuteDeleteCommand(SqlStatement, TransactionConnection, TransactionObject)
            Else
                WC_Data.ExecuteDeleteCommand(SqlStatement, Nothing, Nothing)
            End If
            WC_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of WelviNo.WC_EventFee))
        Dim WC_Data As WC_Data = New WC_Data("")
        WC_Data.Connection.Open()
        ' One connection and transaction cover the whole list, so the inserts, updates and deletes
        ' below commit or roll back as a single unit.
        Dim SqlTransaction As SqlClient.SqlTransaction = WC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WelviNo.WC_EventFee In objCollection
                ' An object with no ID has never been stored, so it is forced to the added state
                ' whatever state it had, which makes it an insert rather than an update.
                If obj.EventFeeId = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.added
                End If
                ' Objects in any state other than added, modified or Removed fall through without
                ' a database call.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.added
                        Insert(obj, WC_Data.Connection, SqlTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.modified
                        Update(obj, WC_Data.Connection, SqlTransaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, WC_Data.Connection, SqlTransaction)
                End Select
            Next
            SqlTransaction.Commit()
            ' States are reset to Unchanged only after Commit succeeds, so after a failure the
            ' objects keep their pending states and a later Save tries them again.
            For Each obj As WelviNo.WC_EventFee In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure during the loop or Commit hands the transaction and exception to
            ' WC_SQLTransaction for rollback.
            WC_SQLTransaction.RollBackTransaction(SqlTransaction, ex)
        Finally
            WC_Data.Dispose()
        End Try
    End Sub

    Public Function GetEventFees(ByVal EventFeeIds As List(Of Integer)) As List(Of WelviNo.WC_EventFee)
        Dim objCollection As List(Of WelviNo.WC_EventFee) = New List(Of WelviNo.WC_EventFee)
        Dim WC_Data As WC_Data = New WC_Data("")
        Try
            ' An empty ID list returns an empty collection without querying, which also avoids
            ' building an empty IN clause.
            If EventFeeIds.Count > 0 Then
                Dim SqlStatement As String = "Select * From EventFee Where ID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventFeeIds, False) & ")"
                WC_Data.OpenDataReader(SqlStatement, CommandType.Text, Nothing)
                While WC_Data.DataReader.Read
                    Dim obj As WelviNo.WC_EventFee = New WelviNo.WC_EventFee
                    MapDataReaderToObject(WC_Data.DataReader, obj)
                    ' Recording the freshly read values as the original values means a just-loaded
                    ' fee starts out matching the row it came from.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(obj)
                End While
                WC_Data.CloseDataReader()
            End If
        Catch
            Throw
        Finally
            ' Disposal is in Finally so the data object is released whether the read succeeds or
            ' throws.
            WC_Data.Dispose()
        End Try
        Return objCollection
    End Function

    Public Function GetEventFee(ByVal EventFeeId As Integer) As WelviNo.WC_EventFee
        Dim obj As WelviNo.WC_EventFee = New WelviNo.WC_EventFee
        ' The single ID is wrapped in a list so the lookup reuses GetEventFees.
        Dim EventFees As List(Of WelviNo.WC_EventFee) = GetEventFees(WC_ListHelper.ConvertIntegerToListOfInteger(EventFeeId))
        ' When no row matches, the new unfilled WC_EventFee created above is returned rather than
        ' Nothing, so callers must check its values to tell that nothing was found.
        If EventFees.Count > 0 Then
            obj = EventFees.Item(0)
        End If
        Return obj
    End Function

    Public Function GetEventFeesByEventId(ByVal EventId As Integer) As List(Of WelviNo.WC_EventFee)
        Dim objCollection As List(Of WelviNo.WC_EventFee) = New List(Of WelviNo.WC_EventFee)
        Dim WC_Data As WC_Data = New WC_Data("")
        Try
            ' Every fee of the event is returned, in whatever order the database yields; an event
            ' with no fees gives an empty list.
            Dim SqlStatement As String = "Select * From EventFee Where EventID = " & EventId
            WC_Data.OpenDataReader(SqlStatement, CommandType.Text, Nothing)
            While WC_Data.DataReader.Read
                Dim obj As WelviNo.WC_EventFee = New WelviNo.WC_EventFee
                MapDataReaderToObject(WC_Data.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objCollection.Add(obj)
            End While
            WC_Data.CloseDataReader()
        Catch
            Throw
        Finally
            WC_Data.Dispose()
        End Try
        Return objCollection
    End Function

    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_EventFee)
        ' Each column is mapped only if the reader has it, so a query returning a subset of
        ' columns leaves the missing properties at their current values.
        If DataReaderHasColumn("ID", DataReader) = True Then
            obj.EventFeeId = GetDataReaderItemValue("ID", DataReader)
        End If
        If DataReaderHasColumn("EventID", DataReader) = True Then
            obj.EventId = GetDataReaderItemValue("EventID", DataReader)
        End If
        If DataReaderHasColumn("FeeType", DataReader) = True Then
            obj.FeeType = GetDataReaderItemValue("FeeType", DataReader)
        End If
        If DataReaderHasColumn("FeeSubType", DataReader) = True Then
            obj.FeeSubType = GetDataReaderItemValue("FeeSubType", DataReader)
        End If
        If DataReaderHasColumn("IsFlat", DataReader) = True Then
            obj.IsFlat = GetDataReaderItemValue("IsFlat", DataReader)
        End If
        If DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = GetDataReaderItemValue("Amount", DataReader)
        End If
        If DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = GetDataReaderItemValue("DateChanged", DataReader)
        End If
        ' CreatedBy and ChangedBy are not read here, so loaded objects keep whatever values those
        ' properties already had.
        If DataReaderHasColumn("Description", DataReader) = True Then
            obj.Description = GetDataReaderItemValue("Description", DataReader)
        End If

        If DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = GetDataReaderItemValue("ItemNum", DataReader)
        End If
        'set tax flat amount and tax percent based on associated taxes. 
        If obj.ItemNum > 0 Then
            ' The tax lookup runs once for every row mapped, with a new revenue item manager each
            ' time.
            Dim WC_RevenueItemManager As WC_RevenueItemManager = New WC_RevenueItemManager
            Dim TaxRevenueItems As IEnumerable(Of WelviNo.WC_RevenueItem) = WC_RevenueItemManager.GetTaxRevenueItemsForTaxableRevenueItem(obj.ItemNum, "")
            ' Tax values of all tax items linked to the fee's revenue item are added together: two
            ' tax items with flat amounts 1.00 and 0.50 and percents 5 and 3 give TaxFlatAmount
            ' 1.50 and TaxPercent 8. With ItemNum zero or below, both tax properties are left
            ' untouched.
            obj.TaxFlatAmount = TaxRevenueItems.Sum(Function(x) x.TaxFlatAmount)
            obj.TaxPercent = TaxRevenueItems.Sum(Function(x) x.TaxPercent)
        End If
    End Sub
End Class
