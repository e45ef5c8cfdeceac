''' <summary>
''' Persists WC_AdCampaignOrderRenewals objects to the AdCampaignOrderRenewals table and reads them
''' back. Insert, Update and Delete each build one SQL statement from an object's properties. String
''' properties go through WC_Data.GetStringSQLValue and numbers through ToString, and each statement
''' runs on a given connection and transaction or on a fresh WC_Data. Save decides per object which
''' of the three to call from its ObjectCollectionState, under one transaction, and marks the whole
''' list Unchanged only after the commit. The two list readers map each result row with
''' MapDataReaderToObject and record the loaded values as the object's original values.
''' </summary>
Public Class WC_AdCampaignOrderRenewalsManager
    Public Sub New()
    End Sub

    ''' <summary>
    ''' After the insert, the object's AdCampaignOrderRenewalsID is replaced by the value
    ''' ExecuteInsertCommand returns, which lets later updates and deletes address the new row.
    ''' </summary>
    Public Sub Insert(ByVal obj As TeltaTia.WC_AdCampaignOrderRenewals, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Insert Into AdCampaignOrderRenewals(" & _
                                    "Notes, " & _
                                    "StatusID, " & _
                                    "Action, " & _
                                    "OrderID, " & _
                                    "RenewalOrderID" & _
                                    ")" & _
                                    "VALUES(" & _
                                    WC_Data.GetStringSQLValue(obj.Notes, Integer.MaxValue) & ", " & _
                                    obj.StatusID.ToString & ", " & _
                                    WC_Data.GetStringSQLValue(obj.Action, Integer.MaxValue) & ", " & _
                                    obj.OrderID.ToString & ", " & _
                                    obj.RenewalOrderID.ToString & _
                                    ")"

            Dim data As WC_Data = New WC_Data("")
            ' A connection supplied by the caller routes the statement into the caller's
            ' transaction; otherwise both are passed as Nothing.
            If TransactionConnection IsNot Nothing Then
                obj.AdCampaignOrderRenewalsID = data.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.AdCampaignOrderRenewalsID = data.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose ID matches the object, so properties left unset are
    ''' written with their current values.
    ''' </summary>
    Public Sub Update(ByVal obj As TeltaTia.WC_AdCampaignOrderRenewals, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Update AdCampaignOrderRenewals " & _
                                    "Set Notes = " & WC_Data.GetStringSQLValue(obj.Notes, Integer.MaxValue) & _
                                    ", StatusID = " & obj.StatusID.ToString & _
                                    ", Action = " & WC_Data.GetStringSQLValue(obj.Action, Integer.MaxValue) & _
                                    ", OrderID = " & obj.OrderID.ToString & _
                                    ", RenewalOrderID = " & obj.RenewalOrderID.ToString & _
                                    " Where AdCampaignOrderRenewalsID = " & obj.AdCampaignOrderRenewalsID.ToString
            Dim data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                data.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                data.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Delete(ByVal obj As TeltaTia.WC_AdCampaignOrderRenewals, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Delete From AdCampaignOrderRenewals Where AdCampaignOrderRenewalsID = " & obj.AdCampaignOrderRenewalsID.ToString
            Dim data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                data.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                data.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub Save(ByVal objCollection As List(Of TeltaTia.WC_AdCampaignOrderRenewals))
        Dim data As WC_Data = New WC_Data("")
        ' The connection is opened here because BeginTransaction needs an open connection.
        data.Connection.Open()
        Dim Transaction As SqlClient.SqlTransaction = data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As TeltaTia.WC_AdCampaignOrderRenewals In objCollection
                ' An ID of 0 means the object has never been stored, so it is forced to Added
                ' whatever its state was; for example, a new object marked Removed is inserted
                ' rather than deleted.
                If obj.AdCampaignOrderRenewalsID = 0 Then
                    obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects whose state matches none of the three cases, such as Unchanged ones, are
                ' skipped without a database call.
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        ' Each call gets the shared connection and transaction, so all writes
                        ' commit or roll back together.
                        Me.Insert(obj, data.Connection, Transaction)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, data.Connection, Transaction)

                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, data.Connection, Transaction)

                End Select
            Next

            Transaction.Commit()

            ' States are cleared only after the commit; if any write throws, this loop is skipped
            ' and the objects keep their states.
            For Each obj As TeltaTia.WC_AdCampaignOrderRenewals In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Rollback and any further handling of the exception are left to WC_SQLTransaction.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            data.Dispose()
        End Try
    End Sub

    Public Function GetAdCampaignOrderRenewalsList(ByVal AdCampaignOrderRenewalsIDs As List(Of Int32)) As List(Of TeltaTia.WC_AdCampaignOrderRenewals)
        Dim list As List(Of TeltaTia.WC_AdCampaignOrderRenewals) = New List(Of TeltaTia.WC_AdCampaignOrderRenewals)
        Dim obj As TeltaTia.WC_AdCampaignOrderRenewals

        Dim data As WC_Data = New WC_Data("")

        Try
            ' An empty ID list skips the query and returns an empty list; a Nothing list would
            ' throw on Count.
            If AdCampaignOrderRenewalsIDs.Count > 0 Then
                ' The IDs are joined into the IN clause by WC_ListHelper; with no ORDER BY, the
                ' rows come back in whatever order the database returns them.
                Dim strSQL As String = "Select * From AdCampaignOrderRenewals Where AdCampaignOrderRenewalsID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AdCampaignOrderRenewalsIDs, False) & ")"

                data.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While data.DataReader.Read
                    obj = New TeltaTia.WC_AdCampaignOrderRenewals
                    Me.MapDataReaderToObject(data.DataReader, obj)
                    ' This runs after mapping, so the recorded original values match the row as
                    ' read.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    list.Add(obj)
                Loop

                ' The reader is closed only when it was opened; the Dispose in Finally runs in
                ' both cases.
                data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return list
    End Function

    Public Function GetTop1AdCampaignOrderRenewalsListByOrderID(ByVal OrderIDs As List(Of Int32)) As List(Of TeltaTia.WC_AdCampaignOrderRenewals)
        Dim list As List(Of TeltaTia.WC_AdCampaignOrderRenewals) = New List(Of TeltaTia.WC_AdCampaignOrderRenewals)
        Dim obj As TeltaTia.WC_AdCampaignOrderRenewals

        Dim data As WC_Data = New WC_Data("")

        Try
            If OrderIDs.Count > 0 Then
                ' TOP 1 with ORDER BY OrderID DESC returns at most one row in total, not one per
                ' ID: for OrderIDs 5 and 9 with renewals for both, only a row with OrderID 9 comes
                ' back, and which one is not fixed if several rows share that ID.
                Dim strSQL As String = "Select Top 1 * From AdCampaignOrderRenewals Where OrderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderIDs, False) & ") Order By OrderID DESC"

                data.OpenDataReader(strSQL, CommandType.Text, Nothing)
                ' Runs at most once because of TOP 1, so the list holds zero or one object.
                Do While data.DataReader.Read
                    obj = New TeltaTia.WC_AdCampaignOrderRenewals
                    Me.MapDataReaderToObject(data.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    list.Add(obj)
                Loop

                data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return list
    End Function

    ''' <summary>
    ''' Each property is set only when the reader has that column, so a query selecting fewer
    ''' columns leaves the other properties at their current values.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As TeltaTia.WC_AdCampaignOrderRenewals)
        If WC_Data.DataReaderHasColumn("AdCampaignOrderRenewalsID", DataReader) = True Then
            obj.AdCampaignOrderRenewalsID = WC_Data.GetDataReaderItemValue("AdCampaignOrderRenewalsID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then
            obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("StatusID", DataReader) = True Then
            obj.StatusID = WC_Data.GetDataReaderItemValue("StatusID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Action", DataReader) = True Then
            obj.Action = WC_Data.GetDataReaderItemValue("Action", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("OrderID", DataReader) = True Then
            obj.OrderID = WC_Data.GetDataReaderItemValue("OrderID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("RenewalOrderID", DataReader) = True Then
            obj.RenewalOrderID = WC_Data.GetDataReaderItemValue("RenewalOrderID", DataReader)
        End If
    End Sub
End Class
