' Persists ad-campaign order detail rows in the AdCampaignOrderDetails table and reads them back
' as WC_AdCampaignOrderDetails objects. Insert, Update and Delete each build one SQL string from
' the object's properties. Each runs it through a new WC_Data, either on a connection and
' transaction the caller supplies or on its own. Save drives those three inside a single
' transaction, choosing by each object's ObjectCollectionState, and resets every state after
' commit. The list queries build an IN list from integer IDs, fill objects through
' MapDataReaderToObject, and record the loaded values as each object's originals.
Imports WelviNo

Public Class WC_AdCampaignOrderDetailsManager

#Region " CRUD Methods "

    ''' <summary>
    ''' Writes one new row from obj and stores the ID returned by ExecuteInsertCommand back into
    ''' obj.OrderDetailID, which is how Save's later calls and callers learn the key. OrderDetailID
    ''' is not in the column list, so its value comes from the database side. The 26 column names
    ''' and the 26 values must stay in the same order; adding a property means editing both lists
    ''' and the matching Update and MapDataReaderToObject entries.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_AdCampaignOrderDetails, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try

            ' Text, date and boolean properties pass through the WC_Data formatting helpers, while
            ' numeric properties are appended with ToString.
            Dim InsertCommand As String = "Insert Into AdCampaignOrderDetails(OrderID, Descr, ItemNum, Category, Quantity, Rate, LineItemID, AdCampaignItemID, ServicePeriod_StartPeriod, ServicePeriod_EndPeriod, BillingCycle, BannerID, ListingID, Completed, CompletedBy, DateCompleted, BillingID, URL, Comp, CompReason, Override_AmountInvoiced, Override_AmountPaid, Cancelled, DateCancelled, AdUnitTypeID, OrderPackageID)VALUES(" & obj.OrderID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & obj.ItemNum.ToString & ", " & WC_Data.GetStringSQLValue(obj.Category) & ", " & obj.Quantity.ToString & ", " & obj.Rate.ToString & ", " & obj.LineItemID.ToString & ", " & obj.AdCampaignItemID.ToString & ", " & WC_Data.GetDateSQLValue(obj.ServicePeriod_StartPeriod) & ", " & WC_Data.GetDateSQLValue(obj.ServicePeriod_EndPeriod) & ", " & WC_Data.GetStringSQLValue(obj.BillingCycle) & ", " & obj.BannerID.ToString & ", " & obj.ListingID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Completed) & ", " & obj.CompletedBy.ToString & ", " & WC_Data.GetDateSQLValue(obj.DateCompleted) & ", " & obj.BillingID.ToString & ", " & WC_Data.GetStringSQLValue(obj.URL) & ", " & WC_Data.GetBooleanSQLValue(obj.Comp) & ", " & WC_Data.GetStringSQLValue(obj.CompReason) & ", " & obj.Override_AmountInvoiced.ToString & ", " & obj.Override_AmountPaid.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Cancelled) & ", " & WC_Data.GetDateSQLValue(obj.DateCancelled) & ", " & obj.AdUnitTypeID.ToString & ", " & obj.OrderPackageID.ToString & ")"

            Dim DataAccessObject As New WC_Data("")
            ' Only TransactionConnection is tested; when it is set, TransactionObject is passed on
            ' unchanged, so a caller that supplies a connection is expected to supply the
            ' transaction begun on it, as Save does.
            If Not TransactionConnection Is Nothing Then
                obj.OrderDetailID = DataAccessObject.ExecuteInsertCommand(InsertCommand, TransactionConnection, TransactionObject)
            Else
                obj.OrderDetailID = DataAccessObject.ExecuteInsertCommand(InsertCommand)
            End If

            DataAccessObject.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites all 26 non-key columns of the row whose OrderDetailID matches obj, using the same
    ''' column order and formatting as Insert. Every column is written, not only changed ones, so
    ''' obj must be fully loaded before it is saved.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_AdCampaignOrderDetails, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The WHERE clause relies on obj.OrderDetailID being the row's key; Save never sends
            ' an object with ID 0 here because it reroutes such objects to Insert.
            Dim UpdateCommand As String = "Update AdCampaignOrderDetails Set OrderID = " & obj.OrderID.ToString & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", ItemNum = " & obj.ItemNum.ToString & ", Category = " & WC_Data.GetStringSQLValue(obj.Category) & ", Quantity = " & obj.Quantity.ToString & ", Rate = " & obj.Rate.ToString & ", LineItemID = " & obj.LineItemID.ToString & ", AdCampaignItemID = " & obj.AdCampaignItemID.ToString & ", ServicePeriod_StartPeriod = " & WC_Data.GetDateSQLValue(obj.ServicePeriod_StartPeriod) & ", ServicePeriod_EndPeriod = " & WC_Data.GetDateSQLValue(obj.ServicePeriod_EndPeriod) & ", BillingCycle = " & WC_Data.GetStringSQLValue(obj.BillingCycle) & ", BannerID = " & obj.BannerID.ToString & ", ListingID = " & obj.ListingID.ToString & ", Completed = " & WC_Data.GetBooleanSQLValue(obj.Completed) & ", CompletedBy = " & obj.CompletedBy.ToString & ", DateCompleted = " & WC_Data.GetDateSQLValue(obj.DateCompleted) & ", BillingID = " & obj.BillingID.ToString & ", URL = " & WC_Data.GetStringSQLValue(obj.URL) & ", Comp = " & WC_Data.GetBooleanSQLValue(obj.Comp) & ", CompReason = " & WC_Data.GetStringSQLValue(obj.CompReason) & ", Override_AmountInvoiced = " & obj.Override_AmountInvoiced.ToString & ", Override_AmountPaid = " & obj.Override_AmountPaid.ToString & ", Cancelled = " & WC_Data.GetBooleanSQLValue(obj.Cancelled) & ", DateCancelled = " & WC_Data.GetDateSQLValue(obj.DateCancelled) & ", AdUnitTypeID = " & obj.AdUnitTypeID.ToString & ", OrderPackageID = " & obj.OrderPackageID.ToString & " Where OrderDetailID = " & obj.OrderDetailID.ToString

            Dim DataAccessObject As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                DataAccessObject.ExecuteUpdateCommand(UpdateCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteUpdateCommand(UpdateCommand)
            End If

            DataAccessObject.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row by OrderDetailID alone; no other property of obj is read.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_AdCampaignOrderDetails, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim DeleteCommand As String = "Delete From AdCampaignOrderDetails Where OrderDetailID = " & obj.OrderDetailID.ToString

            Dim DataAccessObject As New WC_Data("")
            If Not TransactionConnection Is Nothing Then
                DataAccessObject.ExecuteDeleteCommand(DeleteCommand, TransactionConnection, TransactionObject)
            Else
                DataAccessObject.ExecuteDeleteCommand(DeleteCommand)
            End If

            DataAccessObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies every pending change in objCollection as one unit: all inserts, updates and deletes
    ''' share one connection and one transaction, so they commit together or are rolled back
    ''' together.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_AdCampaignOrderDetails))
        Dim DataAccessObject As New WC_Data("")
        ' The connection is opened explicitly because ADO.NET's BeginTransaction needs an open
        ' connection, and the same open connection is then handed to Insert, Update and Delete.
        DataAccessObject.Connection.Open()

        Dim InsertTransaction As SqlClient.SqlTransaction = DataAccessObject.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each obj As WC_AdCampaignOrderDetails In objCollection

                ' Any object without a key is treated as new whatever its recorded state. For
                ' example, an object with OrderDetailID 0 marked Removed is inserted here rather
                ' than deleted.
                If obj.OrderDetailID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, match no case and produce no SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, DataAccessObject.Connection, InsertTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, DataAccessObject.Connection, InsertTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, DataAccessObject.Connection, InsertTransaction)
                End Select
            Next
            ' Commit happens only after the whole loop finishes, so a failure on, say, the third
            ' object also undoes the first two.
            InsertTransaction.Commit()

            ' States are reset only after a successful commit. On failure, objects keep their
            ' states for a retry, but an object inserted earlier in the loop keeps the
            ' OrderDetailID it was given by the rolled-back insert. Removed objects stay in the
            ' list, now marked Unchanged, so callers must drop them themselves.
            For Each obj As WC_AdCampaignOrderDetails In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' The rollback and the exception are both handed to
            ' WC_SQLTransaction.RollBackTransaction, which decides what happens to the exception.
            WC_SQLTransaction.RollBackTransaction(InsertTransaction, ex)
        Finally
            ' Runs on both the commit and the rollback path, so the connection opened above is
            ' always released here.
            DataAccessObject.Dispose()
        End Try
    End Sub

#End Region

#Region " GetList Methods "

    ''' <summary>
    ''' Loads the rows whose OrderDetailID is in the given list, in whatever order the database
    ''' returns them. IDs with no row are skipped silently, and duplicate IDs still yield one object
    ''' per row.
    ''' </summary>
    Public Function GetAdCampaignOrderDetailsList(ByVal OrderDetailIDs As List(Of Int32)) As List(Of WC_AdCampaignOrderDetails)
        Dim ObjectList As New List(Of WC_AdCampaignOrderDetails)
        Dim DataAccessObject As New WC_Data("")
        Try
            ' An empty list returns an empty result without querying, since SQL Server rejects an
            ' empty IN (). A Nothing list fails on Count and is rethrown after the Finally
            ' disposes the data object.
            If OrderDetailIDs.Count > 0 Then
                Dim SelectCommand As String = "Select * From AdCampaignOrderDetails Where OrderDetailID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderDetailIDs, False) & ")"

                DataAccessObject.OpenDataReader(SelectCommand)
                Do While DataAccessObject.DataReader.Read
                    Dim obj As New WC_AdCampaignOrderDetails
                    MapDataReaderToObject(DataAccessObject.DataReader, obj)
                    ' Records the freshly mapped values as the object's originals, so change
                    ' tracking afterwards compares against what was loaded rather than against
                    ' defaults.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectList.Add(obj)
                Loop
                DataAccessObject.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return ObjectList
    End Function

    ''' <summary>
    ''' Same pattern as the previous method, filtered on OrderID instead. One order can return many
    ''' detail rows, and all of them are returned in a single flat list.
    ''' </summary>
    Public Function GetAdCampaignOrderDetailsListByOrderIDs(ByVal OrderIDs As Generic.List(Of Int32)) As List(Of WC_AdCampaignOrderDetails)
        Dim ObjectList As New List(Of WC_AdCampaignOrderDetails)
        Dim DataAccessObject As New WC_Data("")
        Try
            If OrderIDs.Count > 0 Then
                Dim SelectCommand As String = "Select * From AdCampaignOrderDetails Where OrderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderIDs, False) & ")"

                DataAccessObject.OpenDataReader(SelectCommand)
                Do While DataAccessObject.DataReader.Read
                    Dim obj As New WC_AdCampaignOrderDetails
                    MapDataReaderToObject(DataAccessObject.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ObjectList.Add(obj)
                Loop
                DataAccessObject.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return ObjectList
    End Function

    ''' <summary>
    ''' Returns one display string per detail row of the given orders in the form "AdUnitType -
    ''' Category". The left outer join keeps detail rows with no matching unit type. For example, a
    ''' row with no unit type and Category "Print" gives " - Print".
    ''' </summary>
    Public Function GetAdCampaignOrderDetailAndAdUnitTypeListByOrderIDs(ByVal OrderIDs As Generic.List(Of Int32)) As List(Of String)
        Dim descriptionList As New List(Of String)
        Dim DataAccessObject As New WC_Data("")
        Try
            If OrderIDs.Count > 0 Then
                ' Wrapping both parts in ISNULL means the concatenation is never NULL, which is
                ' what lets the loop below read column 0 with GetString. OrderID is left
                ' unqualified in the WHERE clause because only AdCampaignOrderDetails is filtered
                ' on it here.
                Dim SelectCommand As String = "Select ISNULL(AdUnitType.AdUnitType, '') + ' - ' + ISNULL(AdCampaignOrderDetails.Category, '') as Description From AdCampaignOrderDetails Left Outer Join AdUnitType on AdCampaignOrderDetails.AdUnitTypeID = AdUnitType.AdUnitTypeID Where OrderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(OrderIDs, False) & ")"

                DataAccessObject.OpenDataReader(SelectCommand)
                Do While DataAccessObject.DataReader.Read
                    ' No ORDER BY is given, so the list's order follows whatever the database
                    ' returns, and duplicates are kept.
                    descriptionList.Add(DataAccessObject.DataReader.GetString(0))
                Loop
                DataAccessObject.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccessObject.Dispose()
        End Try
        Return descriptionList
    End Function

#End Region

#Region " Helper Methods "

    ''' <summary>
    ''' Copies the reader's current row into obj, so the caller must already have called Read. Each
    ''' property is set only when its column exists in the result. A SELECT that returns only some
    ''' columns therefore leaves every other property of obj at whatever value it held before, which
    ''' is why the list methods pass in new objects.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdCampaignOrderDetails)
        If WC_Data.DataReaderHasColumn("OrderDetailID", DataReader) = True Then
            ' OrderDetailID is mapped like any other column, so objects loaded here carry a
            ' non-zero key and Save will not route them to Insert.
            obj.OrderDetailID = CType(WC_Data.GetDataReaderItemValue("OrderDetailID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("OrderID", DataReader) = True Then
            obj.OrderID = CType(WC_Data.GetDataReaderItemValue("OrderID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CType(WC_Data.GetDataReaderItemValue("ItemNum", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("Category", DataReader) = True Then
            obj.Category = CType(WC_Data.GetDataReaderItemValue("Category", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Quantity", DataReader) = True Then
            ' Quantity, Rate and the two Override amounts are read as Double, matching how Insert
            ' and Update append them with ToString.
            obj.Quantity = CType(WC_Data.GetDataReaderItemValue("Quantity", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("Rate", DataReader) = True Then
            obj.Rate = CType(WC_Data.GetDataReaderItemValue("Rate", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("LineItemID", DataReader) = True Then
            obj.LineItemID = CType(WC_Data.GetDataReaderItemValue("LineItemID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("AdCampaignItemID", DataReader) = True Then
            obj.AdCampaignItemID = CType(WC_Data.GetDataReaderItemValue("AdCampaignItemID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("ServicePeriod_StartPeriod", DataReader) = True Then
            obj.ServicePeriod_StartPeriod = CType(WC_Data.GetDataReaderItemValue("ServicePeriod_StartPeriod", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("ServicePeriod_EndPeriod", DataReader) = True Then
            obj.ServicePeriod_EndPeriod = CType(WC_Data.GetDataReaderItemValue("ServicePeriod_EndPeriod", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("BillingCycle", DataReader) = True Then
            obj.BillingCycle = CType(WC_Data.GetDataReaderItemValue("BillingCycle", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BannerID", DataReader) = True Then
            obj.BannerID = CType(WC_Data.GetDataReaderItemValue("BannerID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("ListingID", DataReader) = True Then
            obj.ListingID = CType(WC_Data.GetDataReaderItemValue("ListingID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("Completed", DataReader) = True Then
            obj.Completed = CType(WC_Data.GetDataReaderItemValue("Completed", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CompletedBy", DataReader) = True Then
            obj.CompletedBy = CType(WC_Data.GetDataReaderItemValue("CompletedBy", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("DateCompleted", DataReader) = True Then
            obj.DateCompleted = CType(WC_Data.GetDataReaderItemValue("DateCompleted", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("BillingID", DataReader) = True Then
            obj.BillingID = CType(WC_Data.GetDataReaderItemValue("BillingID", DataReader), Int32)
        End If
        If WC_Data.DataReaderHasColumn("URL", DataReader) = True Then
            obj.URL = CType(WC_Data.GetDataReaderItemValue("URL", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Comp", DataReader) = True Then
            obj.Comp = CType(WC_Data.GetDataReaderItemValue("Comp", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("CompReason", DataReader) = True Then
            obj.CompReason = CType(WC_Data.GetDataReaderItemValue("CompReason", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Override_AmountInvoiced", DataReader) = True Then
            obj.Override_AmountInvoiced = CType(WC_Data.GetDataReaderItemValue("Override_AmountInvoiced", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("Override_AmountPaid", DataReader) = True Then
            obj.Override_AmountPaid = CType(WC_Data.GetDataReaderItemValue("Override_AmountPaid", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("Cancelled", DataReader) = True Then
            obj.Cancelled = CType(WC_Data.GetDataReaderItemValue("Cancelled", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DateCancelled", DataReader) = True Then
            obj.DateCancelled = CType(WC_Data.GetDataReaderItemValue("DateCancelled", DataReader), Date)
        End If
        ' AdUnitTypeID is also the column the description query joins on to AdUnitType, so a value
        ' here with no row in that table shows up there as an empty unit-type part.
        If WC_Data.DataReaderHasColumn("AdUnitTypeID", DataReader) = True Then
            obj.AdUnitTypeID = CType(WC_Data.GetDataReaderItemValue("AdUnitTypeID", DataReader), Int32)
        End If
        ' OrderPackageID is the last column in the Insert and Update lists as well; keeping the
        ' three places aligned avoids a property being saved but never loaded, or the reverse.
        If WC_Data.DataReaderHasColumn("OrderPackageID", DataReader) = True Then
            obj.OrderPackageID = CType(WC_Data.GetDataReaderItemValue("OrderPackageID", DataReader), Int32)
        End If
    End Sub

#End Region

End Class
