' Persists invoice line items to the InvoiceLineItem table and reads them back, with validation
' and helper queries about posting, payments and adjustments. Insert, Update and Delete each stamp
' or check the object and build a SQL statement from its properties. Each runs that statement on
' the caller's connection and transaction when one is given, then recalculates the parent
' invoice's total cost and writes audit records, in that order. Save walks a collection and sends
' each object to one of those three by its collection state, inside one transaction. The invoice
' and profile readers first collect LineItemIDs and then load full rows through
' GetInvoiceLineItemList. Every method that builds objects fills them through MapDataReader, which
' copies only the columns the query returned.
Imports WelviNo

''' <summary>
''' A new manager starts with validation on, the plain column mapping, and IsOfflineProcess False.
''' These three flags are the only state an instance carries.
''' </summary>
Public Class WC_InvoiceLineItemManager
    Inherits WC_DataManagerBase


#Region "Properties"
    ''' <summary>
    ''' When True, GetInvoiceLineItemList joins Invoice_View so the rounded adjusted amounts are
    ''' read and mapped. The invoice and profile readers pick this up too, because they delegate
    ''' their row loading to that method.
    ''' </summary>
    Dim mbol_IncludeAdjustedAmountDueInDataMapping As Boolean = False
    Public Property IncludeAdjustedAmountDueInDataMapping As Boolean
        Get
            Return mbol_IncludeAdjustedAmountDueInDataMapping
        End Get
        Set(value As Boolean)
            mbol_IncludeAdjustedAmountDueInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, Insert, Update and Delete write without calling IsValid, so none of the posted,
    ''' payment, adjustment or accounting package checks run. Delete's own SQL still leaves posted
    ''' rows in place.
    ''' </summary>
    Dim mbol_SkipValidation As Boolean = False
    Public Property SkipValidation As Boolean
        Get
            Return mbol_SkipValidation
        End Get
        Set(value As Boolean)
            mbol_SkipValidation = value
        End Set
    End Property

    ''' <summary>
    ''' Insert copies this value onto the WC_AuditManager it creates before writing audit records.
    ''' </summary>
    Private mbol_IsOfflineProcess As Boolean
    Public Property IsOfflineProcess As Boolean
        Get
            Return mbol_IsOfflineProcess
        End Get
        Set(value As Boolean)
            mbol_IsOfflineProcess = value
        End Set
    End Property
#End Region


#Region "CRUD"
    ''' <summary>
    ''' Validates, inserts and follows up a new line item. When TransactionConnection is given, the
    ''' insert, the invoice total update and the audit records all receive that connection and
    ''' TransactionObject, so they commit or roll back with the caller's work.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_InvoiceLineItem, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As WC_Data
        ' The WC_Data is built from the transaction connection's connection string so it targets
        ' the caller's database. It is disposed in the Finally block whatever the outcome.
        If TransactionConnection IsNot Nothing Then
            DataAccess = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccess = New WC_Data
        End If

        Dim CanProceedWithInsert As Boolean = False
        ' Both timestamps are set to the current time on every insert, overwriting anything the
        ' caller put there. ChangedBy is always the current application user name.
        obj.DateCreated = Date.Now.ToString()
        obj.DateChanged = Date.Now.ToString()
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try

            ' IsValid either returns True or throws, so a failed check ends the insert with an
            ' exception rather than quietly leaving CanProceedWithInsert False.
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) = True Then
                    CanProceedWithInsert = True
                End If
            Else
                ' This path also skips the InvoiceIsPosted check, so a line can be added to a
                ' posted invoice when SkipValidation is set.
                CanProceedWithInsert = True
            End If

            If CanProceedWithInsert = True Then
                Dim SQL As String
                ' LineItemID is not in the column list; it is taken from what ExecuteInsertCommand
                ' returns. Strings, booleans and dates go through the WC_Data formatting helpers,
                ' and numbers are written with ToString. The 32 columns and the 32 values must
                ' stay in the same order, and only DateCreated and DateChanged keep their time
                ' part.
                SQL = "Insert Into InvoiceLineItem(InvoiceNum, Item, ItemNum, UnitPrice, Quantity, BasePrice, FlatFee, Descr, Amount, Taxable, Options, DateCreated, DateChanged, ChangedBy, SoldBy, ApplyDate, ServicePeriod_StartPeriod, ServicePeriod_EndPeriod, CommissionPercent, CommissionAmount, EventSignUpID, BillingID, PledgeID, ProjectID, eCommerceItemID," _
                        & " Posted, DatePosted, Batch_Creation, Batch_Posting, PostedBy, SalesID, TaxAppliedToLineItemID)" _
                        & "VALUES(" & obj.InvoiceNum.ToString & ", " & WC_Data.GetStringSQLValue(obj.Item) & ", " & obj.ItemNum.ToString & ", " & obj.UnitPrice.ToString & ", " & obj.Quantity.ToString & ", " & obj.BasePrice.ToString & ", " & obj.FlatFee.ToString & ", " & WC_Data.GetStringSQLValue(obj.Descr) & ", " & obj.Amount.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " & WC_Data.GetStringSQLValue(obj.Options) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & obj.SoldBy.ToString & ", " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & WC_Data.GetDateSQLValue(obj.ServicePeriod_StartPeriod) & ", " & WC_Data.GetDateSQLValue(obj.ServicePeriod_EndPeriod) & ", " & obj.CommissionPercent.ToString & ", " & obj.CommissionAmount.ToString & ", " & obj.EventSignUpID.ToString & ", " & obj.BillingID.ToString & ", " & obj.PledgeID.ToString & ", " & obj.ProjectID.ToString & ", " & obj.eCommerceItemID.ToString & ", " _
                        & WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & WC_Data.GetStringSQLValue(obj.PostedBy) & ", " & obj.SalesID.ToString & ", " & obj.TaxAppliedToLineItemID.ToString & ")"

                If TransactionConnection IsNot Nothing Then
                    ' The returned value becomes obj.LineItemID, which the audit call below uses
                    ' as the record key, so the audit has to come after this assignment.
                    obj.LineItemID = DataAccess.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
                Else
                    obj.LineItemID = DataAccess.ExecuteInsertCommand(SQL)
                End If

                'Recalculate the invoice total cost based on its line item amounts.
                Dim InvoiceMgr As New WC_InvoiceManager(TransactionConnection, TransactionObject)
                ' Runs after the insert so the new line's Amount can be counted in the invoice
                ' total. It is handed the same connection and transaction as the insert.
                InvoiceMgr.UpdateTotalCost(obj.InvoiceNum, TransactionConnection, TransactionObject)

                Dim Auditor As New WC_AuditManager
                Auditor.IsOfflineProcess = mbol_IsOfflineProcess
                ' Audit records are keyed by the table name InvoiceLineItem, the key column
                ' LineItemID and the new ID, and are attributed to the application's current user
                ' number.
                Auditor.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Insert, "InvoiceLineItem", "LineItemID", obj.LineItemID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

        Catch ex As Exception
            ' Any failure, including a validation exception, is rethrown after the Finally
            ' disposes DataAccess. Nothing here undoes an insert that already ran, so callers that
            ' need all-or-nothing behaviour must supply a transaction.
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row identified by obj.LineItemID from the object's current
    ''' properties, then recalculates the invoice total and audits. It follows the same transaction
    ''' rules as Insert.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_InvoiceLineItem, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As WC_Data

        If TransactionConnection IsNot Nothing Then
            DataAccess = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccess = New WC_Data
        End If

        ' Only DateChanged and ChangedBy are stamped. DateCreated is written back from the object
        ' as it stands, so the object should carry the value loaded from the database.
        obj.DateChanged = Date.Now.ToString()
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim CanProceedWithUpdate As Boolean = False

        Try

            If SkipValidation = False Then
                ' Update validation blocks changes to posted lines. It also blocks lines whose
                ' payments or adjustments belong to a different accounting package than the
                ' revenue item of the new ItemNum.
                If IsValid(obj, WC_Data.CRUDActionType.Update, TransactionConnection, TransactionObject) = True Then
                    CanProceedWithUpdate = True
                End If
            Else
                ' With validation skipped, a posted line can be rewritten, because the Update
                ' statement below has no Posted condition.
                CanProceedWithUpdate = True
            End If


            If CanProceedWithUpdate = True Then
                Dim SQL As String
                ' Every column is set, not only the changed ones, so properties left at their
                ' defaults overwrite stored values. The Where clause on LineItemID means an ID
                ' that matches no row changes nothing.
                SQL = "Update InvoiceLineItem Set " _
                    & "InvoiceNum = " & obj.InvoiceNum.ToString & ", " _
                    & "Item = " & WC_Data.GetStringSQLValue(obj.Item) & ", " _
                    & "ItemNum = " & obj.ItemNum.ToString & ", " _
                    & "UnitPrice = " & obj.UnitPrice.ToString & ", " _
                    & "Quantity = " & obj.Quantity.ToString & ", " _
                    & "BasePrice = " & obj.BasePrice.ToString & ", " _
                    & "FlatFee = " & obj.FlatFee.ToString & ", " _
                    & "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", " _
                    & "Amount = " & obj.Amount.ToString & ", " _
                    & "Taxable = " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " _
                    & "Options = " & WC_Data.GetStringSQLValue(obj.Options) & ", " _
                    & "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " _
                    & "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " _
                    & "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " _
                    & "SoldBy = " & obj.SoldBy.ToString & ", " _
                    & "ApplyDate = " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " _
                    & "ServicePeriod_StartPeriod = " & WC_Data.GetDateSQLValue(obj.ServicePeriod_StartPeriod) & ", " _
                    & "ServicePeriod_EndPeriod = " & WC_Data.GetDateSQLValue(obj.ServicePeriod_EndPeriod) & ", " _
                    & "CommissionPercent = " & obj.CommissionPercent.ToString & ", " _
                    & "CommissionAmount = " & obj.CommissionAmount.ToString & ", " _
                    & "EventSignUpID = " & obj.EventSignUpID.ToString & ", " _
                    & "BillingID = " & obj.BillingID.ToString & ", " _
                    & "PledgeID = " & obj.PledgeID.ToString & ", " _
                    & "ProjectID = " & obj.ProjectID.ToString & ", " _
                    & "eCommerceItemID = " & obj.eCommerceItemID.ToString & ", " _
                    & "Posted = " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", " _
                    & "DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " _
                    & "Batch_Creation = " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " _
                    & "Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " _
                    & "PostedBy = " & WC_Data.GetStringSQLValue(obj.PostedBy) & ", " _
                    & "SalesID = " & obj.SalesID.ToString & ", " _
                    & "TaxAppliedToLineItemID = " & obj.TaxAppliedToLineItemID.ToString _
                    & " Where LineItemID = " & obj.LineItemID.ToString

                If TransactionConnection IsNot Nothing Then
                    DataAccess.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
                Else
                    DataAccess.ExecuteUpdateCommand(SQL)
                End If

                'Recalculate the invoice total cost based on its line item amounts.
                Dim InvoiceManger As New WC_InvoiceManager
                ' Uses obj.InvoiceNum as it stands on the object. If the line was moved to another
                ' invoice, only the new invoice's total is recalculated here.
                InvoiceManger.UpdateTotalCost(obj.InvoiceNum, TransactionConnection, TransactionObject)

                Dim Auditor As New WC_AuditManager
                ' The audit receives the object after the stamps above, so the recorded values
                ' include the new DateChanged and ChangedBy.
                Auditor.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Update, "InvoiceLineItem", "LineItemID", obj.LineItemID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes an unposted line, then recalculates the invoice total and audits the deletion from
    ''' the object's values. The caller must therefore have filled in InvoiceNum as well as
    ''' LineItemID.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_InvoiceLineItem, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As New WC_Data

        Dim CanProceedWithDelete As Boolean = False

        Try
            ' Delete validation rejects posted lines, lines with payments, and lines with
            ' adjustments whose PaymentID is 0.
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Delete, TransactionConnection, TransactionObject) = True Then
                    CanProceedWithDelete = True
                End If
            Else
                CanProceedWithDelete = True
            End If

            If CanProceedWithDelete = True Then
                Dim SQL As String
                'Only allow deletion of line items that have not been posted.
                SQL = "Delete From InvoiceLineItem Where Posted = 0 And LineItemID = " & obj.LineItemID.ToString

                ' The Posted = 0 filter keeps a posted row even when SkipValidation bypasses
                ' IsValid. No affected-row count is checked, so the total update and the Delete
                ' audit record still run in that case.
                If TransactionConnection IsNot Nothing Then
                    DataAccess.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
                Else
                    DataAccess.ExecuteDeleteCommand(SQL)
                End If

                'Recalculate the invoice total cost based on its line item amounts.
                Dim InvoiceMgr As New WC_InvoiceManager
                ' Runs after the delete so the removed line no longer counts toward the invoice
                ' total.
                InvoiceMgr.UpdateTotalCost(obj.InvoiceNum, TransactionConnection, TransactionObject)

                Dim Auditor As New WC_AuditManager
                Auditor.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Delete, "InvoiceLineItem", "LineItemID", obj.LineItemID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies a batch of added, modified and removed line items on one connection and transaction.
    ''' With a caller transaction it takes part in it and leaves the commit to the caller. Without
    ''' one it opens its own connection and a ReadUncommitted transaction, and commits only after
    ''' every object has been processed.
    ''' </summary>
    Public Overloads Sub Save(ByVal objCollection As List(Of WC_InvoiceLineItem), Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As WC_Data = Nothing
        Dim DBConnection As SqlClient.SqlConnection = Nothing
        Dim DBTransaction As SqlClient.SqlTransaction = Nothing

        ' The caller's pair is used as given; DataAccess stays Nothing in this branch and is only
        ' created, and later disposed, when this method owns the transaction.
        If TransactionConnection IsNot Nothing Then
            DBConnection = TransactionConnection
            DBTransaction = TransactionObject
        Else
            DataAccess = New WC_Data
            DBConnection = DataAccess.Connection
            DBConnection.Open()
            DBTransaction = DBConnection.BeginTransaction(IsolationLevel.ReadUncommitted)
        End If

        Try
            ' Objects are handled in list order. An exception on any one of them stops the loop,
            ' so later objects are not processed and the shared transaction goes to the rollback
            ' path.
            For Each Obj In objCollection
                ' An ID of 0 means the row was never saved, so it is treated as Added whatever its
                ' recorded state. For example, an object marked Modified with LineItemID 0 is
                ' inserted, not updated.
                If Obj.LineItemID = 0 Then
                    Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any other state, such as Unchanged, match no case and are skipped.
                Select Case Obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Obj, DBConnection, DBTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Obj, DBConnection, DBTransaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Obj, DBConnection, DBTransaction)
                End Select
            Next

            ' Commit, close and dispose happen only when this method opened the transaction. A
            ' caller-supplied transaction stays open for the caller to finish.
            If TransactionConnection Is Nothing Then
                DBTransaction.Commit()
                DBConnection.Close()
                DataAccess.Dispose()
            End If

            ' States are reset only after every write, and the owned commit, succeeded, so after a
            ' failure the objects keep their states and a retry resubmits them. Removed objects
            ' stay in the list and become Unchanged too.
            For Each Obj In objCollection
                Obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Both the transaction and the exception are handed to
            ' WC_SQLTransaction.RollBackTransaction, whether the transaction was created here or
            ' by the caller.
            WC_SQLTransaction.RollBackTransaction(DBTransaction, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the rules for the given action and returns True, or throws an Exception whose message
    ''' names the broken rule. It never returns False on any path here.
    ''' </summary>
    Public Function IsValid(ByVal obj As WC_InvoiceLineItem, ByVal ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        'Validate the object prior to any insert or update operation.
        'Use this function to make sure all data constraints
        'are observed and enforced.
        Dim objIsValid As Boolean = False

        Try
            ' Each action runs its own checks. An action type other than Insert, Update or Delete
            ' passes with no checks at all.
            Select Case ActionType
                Case WC_Data.CRUDActionType.Insert
                    'Valid if the line item is being added (inserted) to an invoice that 
                    'has not been posted.
                    If obj.InvoiceNum <= 0 Then
                        ' An InvoiceNum of 0 or below, such as a new object never assigned to an
                        ' invoice, is rejected before any query is run.
                        Throw New Exception("The InvoiceNumber must be set.")
                    ElseIf WC_InvoiceManager.InvoiceIsPosted(obj.InvoiceNum, TransactionConnection, TransactionObject) = True Then
                        ' The invoice's posted state is read through WC_InvoiceManager on the
                        ' caller's connection and transaction.
                        Throw New Exception("You cannot add a line item to an invoice that has been posted")
                    End If
                ' The posted test reads the stored row by LineItemID rather than obj.Posted, so
                ' changing the object's flag cannot get past it. An ID with no row counts as
                ' unposted.
                Case WC_Data.CRUDActionType.Update
                    'Valid if the line item on an invoice that has not been posted.
                    If InvoiceLineItemIsPosted(obj.LineItemID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot modify a posted invoice line item.")
                    End If

                    ' Example: the new ItemNum's revenue item is in package 2 and one of this
                    ' line's payment types is in package 3. The helper returns True, and the
                    ' update is refused with a message naming the ItemNum and LineItemID.
                    If InvoiceLineItemHasPaymentOrAdjustmentWithDifferentAccountingPackageAsAsociatedRevenueItem(obj.LineItemID, obj.ItemNum, TransactionConnection, TransactionObject) = True Then
                        'An associated Payment or Adjustment with a different Accounting Package than the proposed RevenueItem was found for this LineItem.
                        Throw New Exception("The proposed RevenueItem (ItemNum " & obj.ItemNum.ToString & ") on LineItemID " & obj.LineItemID.ToString & " is from a different Accounting Package than either an associated Payment or Adjustment.")
                    End If

                Case WC_Data.CRUDActionType.Delete
                    '***Dont bother with the InvoiceIsPosted function because if the LineItem is deleted, the parent invoice record's delete operation will be prevented if it has LineItems.

                    'Valid if the line item on an invoice that has not been posted.
                    If InvoiceLineItemIsPosted(obj.LineItemID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot delete a posted invoice line item.")
                    ElseIf InvoiceLineItemHasInvoicePayments(obj.LineItemID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot delete an invoice line item that has payments.")
                    ElseIf InvoiceLineItemHasAdjustments(obj.LineItemID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot delete an invoice line item that has adjustments.")
                    End If
            End Select

            ' Reached only when no check threw.
            objIsValid = True
        Catch ex As Exception
            Throw ex
        End Try

        Return objIsValid
    End Function
#End Region


#Region "Custom Select Methods"
    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects that correspond
    ''' to the given identifiers.
    ''' </summary>
    Public Function GetInvoiceLineItemList(ByVal LineItemIDs As List(Of Integer), Optional ByVal ConnectionString As String = "") As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItems As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        ' An empty ConnectionString uses the WC_Data default constructor; any other value opens
        ' that database instead.
        If ConnectionString = "" Then
            DataAccess = New WC_Data
        Else
            DataAccess = New WC_Data(ConnectionString)
        End If

        Try
            ' An empty ID list returns an empty collection without touching the database.
            If LineItemIDs.Count > 0 Then
                Dim SQL As String = ""
                If IncludeAdjustedAmountDueInDataMapping = False Then
                    ' The IDs become an IN list. Rows come back in the order the database returns
                    ' them, not the input order, and a repeated ID still matches its row once.
                    SQL = "Select * From InvoiceLineItem WITH (NOLOCK) " _
                                            & " Where LineItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(LineItemIDs) & ")"
                Else
                    ' The view join adds the adjusted figures rounded to two places, so an
                    ' AdjustedAmountDue of 15.4567 maps as 15.46. Because the join is an inner
                    ' join, a line with no matching Invoice_View row is left out in this mode.
                    SQL = "Select InvoiceLineItem.*, ROUND(AdjustedAmountDue, 2) AS AdjustedAmountDue, ROUND(AdjustedPaymentAmount, 2) AS AdjustedPaymentAmount, ROUND(AdjustedLineItemAmount, 2) AS AdjustedLineItemAmount, ROUND(PaymentAdjustmentAmount, 2) AS PaymentAdjustmentAmount, ROUND(LineItemAdjustmentAmount, 2) AS LineItemAdjustmentAmount FROM InvoiceLineItem (NOLOCK)" _
                        & " INNER JOIN Invoice_View (NOLOCK) on InvoiceLineItem.lineitemid = InvoiceLineItem_LineItemID" _
                          & " WHERE LineItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(LineItemIDs) & ")"
                End If


                ' Each row becomes a new object. The columns present are copied onto it, and those
                ' values are then marked as its original property values before it is added.
                DataAccess.OpenDataReader(SQL)
                While DataAccess.DataReader.Read
                    Dim obj As New WC_InvoiceLineItem
                    MapDataReaderToObject(DataAccess.DataReader, obj)
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    colInvoiceLineItems.Add(obj)
                End While
                DataAccess.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItems
    End Function

    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects for a given InvoiceNum.
    ''' </summary>
    ''' <param name="InvoiceNum">The integer representing the selected Invoice's Invoice Number.</param>
    ''' <returns>A collection of WC_InvoiceLineItem objects.</returns>
    ''' <remarks>If no invoices are retrieved, an empty list is returned.</remarks>
    Public Function GetInvoiceLineItemsForInvoice(ByVal InvoiceNum As Integer, Optional ByVal ConnectionString As String = "") As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItemsForInvoice As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        ' Same empty-string rule as GetInvoiceLineItemList, but the data access object comes from
        ' InitializeDataAccessLayer.
        If ConnectionString = "" Then
            DataAccess = InitializeDataAccessLayer
        Else
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        End If

        Try
            'Retrieve the IDs for the line items on the selected invoice.
            Dim colLineItemIds As New List(Of Integer)
            ' Only IDs are read here. The full rows are loaded by GetInvoiceLineItemList with the
            ' same ConnectionString, so IncludeAdjustedAmountDueInDataMapping also shapes this
            ' result.
            DataAccess.OpenDataReader("Select InvoiceLineItem.LineItemID From InvoiceLineItem WITH (NOLOCK) " _
                                            & "Where InvoiceNum = " & InvoiceNum.ToString)
            While DataAccess.DataReader.Read
                colLineItemIds.Add(DataAccess.DataReader.GetInt32(0))
            End While
            ' The reader is closed before the second query runs.
            DataAccess.CloseDataReader()

            ' An invoice with no lines yields an empty ID list, which comes back as an empty
            ' collection with no second query.
            colInvoiceLineItemsForInvoice = GetInvoiceLineItemList(colLineItemIds, ConnectionString)

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForInvoice
    End Function

    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects for a given collection of InvoiceNums.
    ''' </summary>
    ''' <param name="InvoiceNumbers">The collection of integers representing the selected Invoices' Invoice Numbers.</param>
    ''' <returns>A collection of WC_InvoiceLineItem objects.</returns>
    ''' <remarks>If no invoices are retrieved, an empty list is returned.</remarks>
    Public Function GetInvoiceLineItemsForInvoices(ByVal InvoiceNumbers As List(Of Integer), Optional ByVal ConnectionString As String = "") As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItemsForInvoice As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        If ConnectionString = "" Then
            DataAccess = InitializeDataAccessLayer
        Else
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        End If

        Try
            'Retrieve the IDs for the line items on the selected invoice.
            Dim colLineItemIds As New List(Of Integer)

            Dim strSQL As String = "Select InvoiceLineItem.LineItemID From InvoiceLineItem WITH (NOLOCK) " _
                                            & "Where InvoiceNum in ({0})"
            ' String.Join builds the IN list, so {101, 102} produces Where InvoiceNum in
            ' (101,102).
            strSQL = String.Format(strSQL, String.Join(",", InvoiceNumbers))

            DataAccess.OpenDataReader(strSQL)
            While DataAccess.DataReader.Read
                colLineItemIds.Add(DataAccess.DataReader.GetInt32(0))
            End While
            DataAccess.CloseDataReader()

            ' Lines from all the given invoices come back in one flat list. Callers group them by
            ' InvoiceNum if they need them per invoice.
            colInvoiceLineItemsForInvoice = GetInvoiceLineItemList(colLineItemIds, ConnectionString)

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForInvoice
    End Function

    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects for a given ProfileID.
    ''' </summary>
    ''' <param name="ProfileID">The integer representing the selected Person's/Company's ProfileID.</param>
    ''' <returns>A collection of WC_InvoiceLineItem objects.</returns>
    ''' <remarks>If no invoices are retrieved, an empty list is returned.</remarks>
    Public Function GetInvoiceLineItemsForProfileID(ByVal ProfileID As Integer) As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItemsForProfileID As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        ' There is no connection string parameter here. The ConnectionString this class reads
        ' chooses the database for this query and is passed on for the row load.
        If ConnectionString = "" Then
            DataAccess = InitializeDataAccessLayer
        Else
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        End If

        Try
            'Retrieve the IDs for the line items on the selected person/company.
            Dim colLineItemIds As New List(Of Integer)
            ' The join through Invoice selects every line on every invoice whose ProfileID
            ' matches, across all of that profile's invoices.
            DataAccess.OpenDataReader("Select InvoiceLineItem.LineItemID From InvoiceLineItem WITH (NOLOCK) Inner Join Invoice WITH (NOLOCK) On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum " _
                                            & "Where Invoice.ProfileID = " & ProfileID.ToString)
            While DataAccess.DataReader.Read
                colLineItemIds.Add(DataAccess.DataReader.GetInt32(0))
            End While
            DataAccess.CloseDataReader()

            colInvoiceLineItemsForProfileID = GetInvoiceLineItemList(colLineItemIds, ConnectionString)

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForProfileID
    End Function

    ''' <summary>
    ''' Returns a list with at most one line item. TOP 1 without an ORDER BY takes whichever line
    ''' the database returns first, so which line that is is not fixed by this query.
    ''' </summary>
    Public Function GetFirstInvoiceLineItemForInvoice(ByVal InvoiceNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItemsForInvoice As New List(Of WC_InvoiceLineItem)
        Dim DataAccess As New WC_Data

        Try
            'Retrieve the IDs for the line items on the selected invoice.
            Dim colLineItemIds As New List(Of Integer)
            DataAccess.OpenDataReader("Select TOP 1 InvoiceLineItem.LineItemID From InvoiceLineItem WITH(NOLOCK) Where InvoiceNum = " & InvoiceNum.ToString)
            While DataAccess.DataReader.Read
                colLineItemIds.Add(DataAccess.DataReader.GetInt32(0))
            End While
            DataAccess.CloseDataReader()

            ' The row is loaded through GetInvoiceLineItemList with no connection string, so the
            ' adjusted-amount setting applies here as well.
            colInvoiceLineItemsForInvoice = GetInvoiceLineItemList(colLineItemIds)

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForInvoice
    End Function

    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects for a given EventSignUpID.
    ''' </summary>
    ''' <param name="EventSignUpID">The integer representing the selected EventSignUp's ID.</param>
    ''' <returns>A collection of WC_InvoiceLineItem objects.</returns>
    ''' <remarks>If no lines are retrieved, an empty list is returned.</remarks>
    Public Function GetInvoiceLineItemsForEventSignUpID(ByVal EventSignUpID As Integer) As List(Of WC_InvoiceLineItem)
        ' Wraps the single ID in a list. An ID of 0 is filtered out by the called method, so it
        ' produces an empty list.
        Return GetInvoiceLineItemsForEventSignUpIDs(New List(Of Integer) From {EventSignUpID})
    End Function

    ''' <summary>
    ''' Returns a collection of WC_InvoiceLineItem objects for a given collection of EventSignUpIDs.
    ''' </summary>
    ''' <param name="EventSignUpIDs">The collection of integers representing the selected EventSignUps' IDs.</param>
    ''' <returns>A collection of WC_InvoiceLineItem objects.</returns>
    ''' <remarks>If no lines are retrieved, an empty list is returned.</remarks>
    Public Function GetInvoiceLineItemsForEventSignUpIDs(ByVal EventSignUpIDs As List(Of Integer)) As List(Of WC_InvoiceLineItem)
        Dim colInvoiceLineItemsForEvent As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        If ConnectionString = "" Then
            DataAccess = InitializeDataAccessLayer
        Else
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        End If

        ' A Nothing list is treated as empty.
        If EventSignUpIDs Is Nothing Then
            EventSignUpIDs = New List(Of Integer)
        End If
        ' Zeros and duplicates are removed, so {0, 7, 7, 9} becomes {7, 9}. If nothing remains,
        ' the method returns before any query.
        EventSignUpIDs = (From id In EventSignUpIDs Where id <> 0 Select id).Distinct().ToList()

        If EventSignUpIDs.Count = 0 Then
            Return colInvoiceLineItemsForEvent
        End If

        Try
            'Retrieve the IDs for the line items on the selected invoice.
            DataAccess.OpenDataReader("Select * From InvoiceLineItem WITH(NOLOCK) Where EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs) & ")")
            While DataAccess.DataReader.Read
                Dim obj As New WC_InvoiceLineItem
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoiceLineItemsForEvent.Add(obj)
            End While
            DataAccess.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForEvent
    End Function

    ''' <summary>
    ''' Returns only lines that have a matching InvoiceLineItemEventFee row for the given sign-up
    ''' IDs. A Nothing or empty list returns an empty list at once.
    ''' </summary>
    Public Function GetEventFeeInvoiceLineItems(ByVal EventSignupIds As List(Of Integer)) As List(Of WC_InvoiceLineItem)
        If EventSignupIds Is Nothing OrElse EventSignupIds.Count = 0 Then
            Return New List(Of WC_InvoiceLineItem)
        End If

        Dim colInvoiceLineItemsForEvent As New List(Of WC_InvoiceLineItem)

        Dim DataAccess As WC_Data
        If ConnectionString = "" Then
            DataAccess = InitializeDataAccessLayer
        Else
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        End If

        ' Keeps only positive IDs, so negatives are dropped along with zeros, and duplicates
        ' collapse. For example, {-1, 4, 4} becomes {4}.
        EventSignupIds = (From x In EventSignupIds Where x > 0 Select x).Distinct().ToList()

        Try
            'Retrieve the IDs for the line items on the selected invoice.
            DataAccess.OpenDataReader("Select * From InvoiceLineItem WITH(NOLOCK) INNER JOIN InvoiceLineItemEventFee WITH(NOLOCK) ON InvoiceLineItem.LineItemId = InvoiceLineItemEventFee.InvoiceLineItemId Where EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignupIds) & ")")
            While DataAccess.DataReader.Read
                Dim obj As New WC_InvoiceLineItem
                MapDataReaderToObject(DataAccess.DataReader, obj)
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoiceLineItemsForEvent.Add(obj)
            End While
            DataAccess.CloseDataReader()

        Catch
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw
        Finally
            DataAccess.Dispose()
        End Try

        Return colInvoiceLineItemsForEvent
    End Function

    ''' <summary>
    ''' Reads one rounded value from Invoice_View for the line item, so 42.127 comes back as 42.13.
    ''' The scalar is fetched as a number and converted to Double.
    ''' </summary>
    Public Function GetAdjustedAmountDue(ByVal LineItemID As Integer) As Double
        Dim dblAdjustedAmountDue As Double = 0

        Dim DataAccess As WC_Data
        DataAccess = InitializeDataAccessLayer()

        Dim SQL As String = "select round(AdjustedAmountDue, 2) from Invoice_View Where InvoiceLineItem_LineItemID = " & LineItemID.ToString
        dblAdjustedAmountDue = CType(DataAccess.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType), Double)

        DataAccess.Dispose()

        Return dblAdjustedAmountDue
    End Function

#End Region

#Region "Data Mapping"
    ''' <summary>
    ''' Copies each known column present in the reader onto obj, so one mapper serves both the plain
    ''' Select * and the Invoice_View join. A property whose column is absent keeps the value it
    ''' already had.
    ''' </summary>
    Public Sub MapDataReader(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_InvoiceLineItem)
        If WC_Data.DataReaderHasColumn("LineItemID", DataReader) = True Then
            ' Each value goes through WC_Data.GetDataReaderItemValue and is then converted with
            ' CInt, CDbl, CStr, CBool or CDate to match the property's type.
            obj.LineItemID = CInt(WC_Data.GetDataReaderItemValue("LineItemID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then
            obj.InvoiceNum = CInt(WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Item", DataReader) = True Then
            obj.Item = CStr(WC_Data.GetDataReaderItemValue("Item", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then
            obj.ItemNum = CInt(WC_Data.GetDataReaderItemValue("ItemNum", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("UnitPrice", DataReader) = True Then
            obj.UnitPrice = CDbl(WC_Data.GetDataReaderItemValue("UnitPrice", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Quantity", DataReader) = True Then
            obj.Quantity = CDbl(WC_Data.GetDataReaderItemValue("Quantity", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BasePrice", DataReader) = True Then
            obj.BasePrice = CDbl(WC_Data.GetDataReaderItemValue("BasePrice", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("FlatFee", DataReader) = True Then
            obj.FlatFee = CDbl(WC_Data.GetDataReaderItemValue("FlatFee", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = CStr(WC_Data.GetDataReaderItemValue("Descr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = CDbl(WC_Data.GetDataReaderItemValue("Amount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Taxable", DataReader) = True Then
            obj.Taxable = CBool(WC_Data.GetDataReaderItemValue("Taxable", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Options", DataReader) = True Then
            obj.Options = CStr(WC_Data.GetDataReaderItemValue("Options", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SoldBy", DataReader) = True Then
            obj.SoldBy = CInt(WC_Data.GetDataReaderItemValue("SoldBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ApplyDate", DataReader) = True Then
            obj.ApplyDate = CDate(WC_Data.GetDataReaderItemValue("ApplyDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ServicePeriod_StartPeriod", DataReader) = True Then
            obj.ServicePeriod_StartPeriod = CDate(WC_Data.GetDataReaderItemValue("ServicePeriod_StartPeriod", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ServicePeriod_EndPeriod", DataReader) = True Then
            obj.ServicePeriod_EndPeriod = CDate(WC_Data.GetDataReaderItemValue("ServicePeriod_EndPeriod", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CommissionPercent", DataReader) = True Then
            obj.CommissionPercent = CDbl(WC_Data.GetDataReaderItemValue("CommissionPercent", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CommissionAmount", DataReader) = True Then
            obj.CommissionAmount = CDbl(WC_Data.GetDataReaderItemValue("CommissionAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EventSignUpID", DataReader) = True Then
            obj.EventSignUpID = CInt(WC_Data.GetDataReaderItemValue("EventSignUpID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BillingID", DataReader) = True Then
            obj.BillingID = CInt(WC_Data.GetDataReaderItemValue("BillingID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PledgeID", DataReader) = True Then
            obj.PledgeID = CInt(WC_Data.GetDataReaderItemValue("PledgeID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProjectID", DataReader) = True Then
            obj.ProjectID = CInt(WC_Data.GetDataReaderItemValue("ProjectID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("eCommerceItemID", DataReader) = True Then
            obj.eCommerceItemID = CInt(WC_Data.GetDataReaderItemValue("eCommerceItemID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Posted", DataReader) = True Then
            obj.Posted = CBool(WC_Data.GetDataReaderItemValue("Posted", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then
            obj.DatePosted = CDate(WC_Data.GetDataReaderItemValue("DatePosted", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Batch_Creation", DataReader) = True Then
            obj.Batch_Creation = CStr(WC_Data.GetDataReaderItemValue("Batch_Creation", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then
            obj.Batch_Posting = CStr(WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then
            obj.PostedBy = CStr(WC_Data.GetDataReaderItemValue("PostedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("SalesID", DataReader) = True Then
            obj.SalesID = CInt(WC_Data.GetDataReaderItemValue("SalesID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("TaxAppliedToLineItemID", DataReader) = True Then
            obj.TaxAppliedToLineItemID = CInt(WC_Data.GetDataReaderItemValue("TaxAppliedToLineItemID", DataReader))
        End If
        ' These three adjusted amounts appear when the query joined Invoice_View, as
        ' GetInvoiceLineItemList does with IncludeAdjustedAmountDueInDataMapping set.
        If WC_Data.DataReaderHasColumn("AdjustedAmountDue", DataReader) = True Then
            obj.AdjustedAmountDue = CDbl(WC_Data.GetDataReaderItemValue("AdjustedAmountDue", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AdjustedPaymentAmount", DataReader) = True Then
            obj.AdjustedPaymentAmount = CDbl(WC_Data.GetDataReaderItemValue("AdjustedPaymentAmount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AdjustedLineItemAmount", DataReader) = True Then
            obj.AdjustedLineItemAmount = CDbl(WC_Data.GetDataReaderItemValue("AdjustedLineItemAmount", DataReader))
        End If
    End Sub

    ''' <summary>
    ''' Shared entry point for the readers. Each call builds a fresh manager with default flags and
    ''' maps through its MapDataReader, so mapping does not depend on the calling instance's
    ''' settings.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_InvoiceLineItem)
        Dim Mapper As New WC_InvoiceLineItemManager
        Mapper.MapDataReader(DataReader, obj)
    End Sub
#End Region

#Region "Custom Validation Methods"
    ''' <summary>
    ''' Returns True when the line has at least one payment or adjustment whose accounting package
    ''' differs from the package of the proposed revenue item.
    ''' </summary>
    Public Shared Function InvoiceLineItemHasPaymentOrAdjustmentWithDifferentAccountingPackageAsAsociatedRevenueItem(ByVal iInvoiceLineItemID As Integer, ByVal iProposedRevenueItemNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        'Validate if the Payment or Adjustment AccountingPackageID matches the proposed RevenueItem Accounting Package.
        Dim blnInvoiceLineItemHasOne As Boolean = False
        Dim Dataaccess As WC_Data
        Try
            Dataaccess = New WC_Data
            Dim sql_Package As String = "Select Top 1 AccountingPackageID From RevenueItems Where ItemNum = " & iProposedRevenueItemNum.ToString
            Dim sql_HasPayments As String = "Select Count(*) From PaymentTypes Inner Join InvoicePayments On PaymentTypes.PaymentTypeID = InvoicePayments.PaymentTypeID Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Where InvoicelineItem.LineItemID = " & iInvoiceLineItemID.ToString
            Dim sql_PaymentPackages As String = "Select PaymentTypes.AccountingPackageID From PaymentTypes Inner Join InvoicePayments On PaymentTypes.PaymentTypeID = InvoicePayments.PaymentTypeID Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Where InvoicelineItem.LineItemID = " & iInvoiceLineItemID.ToString
            Dim sql_HasAdjustments As String = "Select Count(*) From AdjustmentType Inner Join Adjustments On AdjustmentType.AdjustmentTypeID = Adjustments.AdjustmentTypeID Inner Join InvoiceLineItem On InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID Where InvoiceLineItem.LineItemID = " & iInvoiceLineItemID.ToString
            Dim sql_AdjustmentPackages As String = "Select AdjustmentType.AccountingPackageID From AdjustmentType Inner Join Adjustments On AdjustmentType.AdjustmentTypeID = Adjustments.AdjustmentTypeID Inner Join InvoiceLineItem On InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID Where InvoiceLineItem.LineItemID = " & iInvoiceLineItemID.ToString


            ' Counts are read first, so the package lookup and the reader loops run only when
            ' there is something to compare. With no payments and no adjustments the result is
            ' False.
            Dim cntPayments As Integer = CType(Dataaccess.ExecuteScalarCommand(sql_HasPayments, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
            Dim cntAdjustments As Integer = CType(Dataaccess.ExecuteScalarCommand(sql_HasAdjustments, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)

            If cntPayments > 0 Or cntAdjustments > 0 Then
                'One or many payments and/or adjustments are associated with this line item.  Check if their Accounting Package IDs all match the proposed RevenueItem Accounting Package.
                Dim ProposedPackageID As Integer = CType(Dataaccess.ExecuteScalarCommand(sql_Package, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)

                'Test the associated Payments.
                If cntPayments > 0 Then
                    Dataaccess.OpenDataReader(sql_PaymentPackages)
                    While Dataaccess.DataReader.Read
                        ' Example: proposed package 4 and payment packages 4, 4, 6. The loop stops
                        ' at 6 and the result is True, while packages 4, 4 alone leave it False.
                        Dim PackageID As Integer = Dataaccess.DataReader.GetInt32(0)
                        If ProposedPackageID <> PackageID Then
                            blnInvoiceLineItemHasOne = True
                            Exit While
                        End If
                    End While
                    Dataaccess.CloseDataReader()
                End If

                'Test the associated Adjustments.
                If cntAdjustments > 0 Then
                    ' Adjustments are checked even if the payments already showed a mismatch. The
                    ' result can only change from False to True.
                    Dataaccess.OpenDataReader(sql_AdjustmentPackages)
                    While Dataaccess.DataReader.Read
                        Dim PackageID As Integer = Dataaccess.DataReader.GetInt32(0)
                        If ProposedPackageID <> PackageID Then
                            blnInvoiceLineItemHasOne = True
                            Exit While
                        End If
                    End While
                    Dataaccess.CloseDataReader()
                End If
            End If

            Dataaccess.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return blnInvoiceLineItemHasOne
    End Function

    ''' <summary>
    ''' True when a row with this LineItemID has Posted = 1. An ID with no row returns False.
    ''' </summary>
    Public Shared Function InvoiceLineItemIsPosted(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim blnPosted As Boolean = False

        Dim DataAccess As New WC_Data

        Try
            Dim intRecordCount As Integer = CType(DataAccess.ExecuteScalarCommand("Select Count(*) From InvoiceLineItem Where Posted = 1 And LineItemID = " & LineItemID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
            If intRecordCount > 0 Then
                blnPosted = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return blnPosted
    End Function

    ''' <summary>
    ''' Counts InvoicePayments rows that reference the line; any count above zero returns True.
    ''' </summary>
    Public Shared Function InvoiceLineItemHasInvoicePayments(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim blnHasInvoicePayments As Boolean = False

        Dim DataAccess As WC_Data
        If TransactionConnection IsNot Nothing Then
            DataAccess = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccess = New WC_Data
        End If

        Try
            Dim intRecordCount As Integer = CType(DataAccess.ExecuteScalarCommand("Select Count(*) From InvoicePayments Where InvoiceLineItemID = " & LineItemID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
            If intRecordCount > 0 Then
                blnHasInvoicePayments = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return blnHasInvoicePayments
    End Function

    ''' <summary>
    ''' Counts only adjustments with PaymentID = 0 for the line; rows with any other PaymentID are
    ''' not counted.
    ''' </summary>
    Public Shared Function InvoiceLineItemHasAdjustments(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim blnHasAdjustments As Boolean = False

        Dim DataAccess As WC_Data
        If TransactionConnection IsNot Nothing Then
            DataAccess = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccess = New WC_Data
        End If

        Try
            Dim intRecordCount As Integer = CType(DataAccess.ExecuteScalarCommand("Select Count(*) From Adjustments Where PaymentID = 0 And InvoiceLineItemID = " & LineItemID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
            If intRecordCount > 0 Then
                blnHasAdjustments = True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return blnHasAdjustments
    End Function

    ''' <summary>
    ''' Finds the owning invoice through InvoiceNum and returns its ProfileID.
    ''' </summary>
    Public Shared Function GetLineItemProfileID(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer
        Dim intLineItemProfileID As Integer = 0
        Dim DataAccess As New WC_Data

        Try
            intLineItemProfileID = CType(DataAccess.ExecuteScalarCommand("Select TOP 1 Invoice.ProfileID From Invoice Inner Join InvoiceLineItem On Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum Where InvoiceLineItem.LineItemID = " & LineItemID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return intLineItemProfileID
    End Function

    ''' <summary>
    ''' Returns the ItemNum stored in the database for the line, whatever unsaved change an
    ''' in-memory object may hold.
    ''' </summary>
    Public Shared Function GetLineItemRevenueItem(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer
        Dim intRevenueItemNum As Integer = 0

        Dim DataAccess As WC_Data
        If TransactionConnection IsNot Nothing Then
            DataAccess = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DataAccess = New WC_Data
        End If

        Try
            intRevenueItemNum = CType(DataAccess.ExecuteScalarCommand("Select Top 1 ItemNum From InvoiceLineItem Where InvoiceLineItem.LineItemID = " & LineItemID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return intRevenueItemNum
    End Function

#End Region
End Class
