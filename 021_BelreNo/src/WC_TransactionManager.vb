' Persists general-ledger transaction rows to the Transactions table and turns transaction detail
' records into balanced debit/credit pairs. Insert, Update and Delete each run one SQL string
' through a WC_Data instance, either on a caller-supplied connection and SqlTransaction or on the
' helper's own connection. Save batches those calls inside one database transaction and chooses
' among them by each object's collection state. PostTransactions checks a batch against system
' settings and collects the source invoice, payment, adjustment and unapplied-payment IDs. It then
' marks those source rows as posted and inserts the transaction rows, all in one command that runs
' in the caller's transaction. GetDebitAndCreditTransactionFromTransactionDetail builds the pairs
' that posting consumes, and MapDataReaderToObject fills objects read back from the table.
Imports WelviNo
Imports System.Data
Imports System.Data.SqlClient
Public Class WC_TransactionManager

#Region "Instance Methods"

    ''' <summary>
    ''' Builds a literal INSERT statement, with every value formatted inline through the WC_Data
    ''' SQL-value helpers rather than passed as parameters. Insert and PostTransactions both use it,
    ''' so a column added here reaches both single inserts and batch posting.
    ''' </summary>
    Private Function GetInsertSQL(ByVal obj As WC_Transaction) As String

        ' TransactionID is not in the column list; the row's key comes from the database, and
        ' Insert stores whatever ExecuteInsertCommand returns. Descr and OriginalTranCode go
        ' through the length-taking overload of GetStringSQLValue with 254 and 150, while the
        ' other strings use the plain overload.
        Return "Insert Into Transactions(ApplyDate, EntryDate, DatePosted, Account, Descr, ChangedBy, DateCreated, " & _
                "DateChanged, LineItemID, PaymentID, PaymentHeaderID, AdjustmentID, UnappliedPaymentID, OriginalTranCode, " & _
                "Batch_Posting, DebitAmount, CreditAmount, AccountingPackageID, DefRevRecog, ClassType)" & _
                "VALUES(" & _
                  WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & WC_Data.GetDateSQLValue(obj.EntryDate) & ", " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Account) & ", " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                  WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & obj.LineItemID.ToString & ", " & _
                  obj.PaymentID.ToString & ", " & obj.PaymentHeaderID.ToString & ", " & obj.AdjustmentID.ToString & ", " & obj.UnappliedPaymentID.ToString & ", " & WC_Data.GetStringSQLValue(obj.OriginalTranCode, 150) & ", " & _
                  WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & obj.DebitAmount.ToString & ", " & obj.CreditAmount.ToString & ", " & obj.AccountingPackageID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.DefRevRecog) & ", " & WC_Data.GetStringSQLValue(obj.ClassType) & ")"
    End Function

    ''' <summary>
    ''' Inserts one transaction row and writes the returned key back into obj.TransactionID. Save
    ''' relies on that key, because it treats an ID of 0 as a row that has not been stored yet.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_Transaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' The audit fields are stamped before the SQL is built, because GetInsertSQL reads them
        ' from the object; any ChangedBy or dates set by the caller are overwritten.
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            Dim strSQLInsert As String = Me.GetInsertSQL(obj)
            Dim objData As New WC_Data("")
            ' The connection and transaction are passed on only when a connection is given;
            ' otherwise both go as Nothing and WC_Data runs the command on its own. Passing a
            ' transaction without a connection has the same effect as passing neither.
            If TransactionConnection IsNot Nothing Then
                obj.TransactionID = objData.ExecuteInsertCommand(strSQLInsert, TransactionConnection, TransactionObject)
            Else
                obj.TransactionID = objData.ExecuteInsertCommand(strSQLInsert, Nothing, Nothing)
            End If
            ' Dispose runs only when the command succeeds; on an exception control goes straight
            ' to the rethrow.
            objData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every mapped column of the row whose TransactionID matches obj, and refreshes
    ''' ChangedBy and DateChanged first. DateCreated is written back from the object as it stands.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_Transaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        obj.DateChanged = System.DateTime.Now.ToString
        Try
            ' ClassType is not in the Set list, so an update leaves the stored class unchanged.
            ' Descr and OriginalTranCode use the plain GetStringSQLValue overload here, not the
            ' length-taking one used by the insert.
            Dim strSQLUpdate As String = "Update Transactions " & _
                "Set ApplyDate = " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", EntryDate = " & WC_Data.GetDateSQLValue(obj.EntryDate) & ", DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", Account = " & WC_Data.GetStringSQLValue(obj.Account) & ", " & _
                   "Descr = " & WC_Data.GetStringSQLValue(obj.Descr) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                   "LineItemID = " & obj.LineItemID.ToString & ", PaymentID = " & obj.PaymentID.ToString & ", PaymentHeaderID = " & obj.PaymentHeaderID.ToString & ", AdjustmentID = " & obj.AdjustmentID.ToString & ", UnappliedPaymentID = " & obj.UnappliedPaymentID.ToString & ", OriginalTranCode = " & WC_Data.GetStringSQLValue(obj.OriginalTranCode) & ", " & _
                   "Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", DebitAmount = " & obj.DebitAmount.ToString & ", CreditAmount = " & obj.CreditAmount.ToString & ", AccountingPackageID = " & obj.AccountingPackageID.ToString & ", DefRevRecog = " & WC_Data.GetBooleanSQLValue(obj.DefRevRecog) & " " & _
                    "Where TransactionID = " & obj.TransactionID.ToString
            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteUpdateCommand(strSQLUpdate, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(strSQLUpdate, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by TransactionID only. An object whose ID is still 0 produces a WHERE clause on ID
    ''' 0.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_Transaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQLDelete As String = "Delete From Transactions Where TransactionID = " & obj.TransactionID.ToString
            Dim objData As New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                objData.ExecuteDeleteCommand(strSQLDelete, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(strSQLDelete, Nothing, Nothing)
            End If
            objData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies a list of in-memory changes in one database transaction: each object is inserted,
    ''' updated or deleted according to its ObjectCollectionState, then the work is committed and
    ''' every object is marked Unchanged.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_Transaction))
        Dim objData As New WC_Data("")
        objData.Connection.Open()
        Dim Transaction As SqlTransaction
        ' The connection must be opened before BeginTransaction, and the same connection and
        ' transaction are handed to every Insert, Update and Delete call so that all of them
        ' commit or roll back together.
        Transaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each obj As WC_Transaction In objCollection
                ' An ID of 0 forces the Added state whatever state was set before, so an object
                ' that was never stored is inserted even if it is flagged Modified or Removed.
                If obj.TransactionID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Objects in any state other than Added, Modified or Removed match no case and are
                ' skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(obj, objData.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(obj, objData.Connection, Transaction)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(obj, objData.Connection, Transaction)
                End Select
            Next
            ' Collection states are reset only after a successful commit, so after a failure each
            ' object keeps the state it had and the same list can be saved again.
            Transaction.Commit()
            For Each obj As WC_Transaction In objCollection
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As System.Exception
            ' Any failure inside the loop or the commit is handed, together with the exception, to
            ' the rollback helper for this transaction.
            WC_SQLTransaction.RollBackTransaction(Transaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Posts a batch: it checks each transaction, gathers the distinct source IDs by transaction
    ''' type, and then runs one combined statement on the caller's connection and transaction. That
    ''' statement stamps the source rows as posted under BatchPostingNumber and inserts all the
    ''' transaction rows. The caller owns commit and rollback. blnError is never set to True, so the
    ''' return value is always False, and a failure always comes back as an exception.
    ''' </summary>
    Public Function PostTransactions(ByVal Transactions As List(Of WC_Transaction), ByVal BatchPostingNumber As String, ByVal PostedBy As String, ByVal DatePosted As DateTime, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Boolean
        Dim blnError As Boolean = False
        ' A null or empty batch number is rejected before any settings are read or IDs collected.
        If String.IsNullOrEmpty(BatchPostingNumber) Then
            Throw New Exception("Batch Posting Number must be valid.")
        End If
        Dim objData As New WC_Data("")
        Dim blnDoNotPostInvoiceWithPayment As Boolean = False
        Dim blnCheckLockOutDate As Boolean = False
        Dim dtLockOutDate As New DateTime(1900, 1, 1)
        Dim lngInvoices As New List(Of Integer)
        Dim lngLineItems As New List(Of Integer)
        Dim lngPaymentHeaders As New List(Of Integer)
        Dim lngPayments As New List(Of Integer)
        Dim lngAdjustmentIDs As New List(Of Integer)
        Dim lngUnappliedPaymentIDs As New List(Of Integer)

        ' When this setting is False, the payment headers in the batch also pull cash-basis
        ' invoice lines into the post; see the query below.
        blnDoNotPostInvoiceWithPayment = WC_SystemSettingsManager.GetSystemSettings.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions

        '----------------------------------------------------------
        '   Verify the transactions
        '----------------------------------------------------------

        blnCheckLockOutDate = WC_SystemSettingsManager.GetSystemSettings.Revenue_LockOutTransactionDates

        If blnCheckLockOutDate Then
            dtLockOutDate = WC_SystemSettingsManager.GetSystemSettings.Revenue_TransactionLockOutDate
        End If

        '-----------------------------------------------------------
        '   Go through the list of transactions to be posted, check them and make a list
        '   of invoices / line items, payments, adjustments and apply them, based on the
        '   type of tran
        '-----------------------------------------------------------

        For Each objTran As WC_Transaction In Transactions

            If blnCheckLockOutDate Then
                ' AddDays(1) makes the lockout day itself closed. An apply date that falls on the
                ' lockout day, at any time of day, is earlier than midnight of the next day and is
                ' rejected, while an apply date on the next day passes. The first failing
                ' transaction aborts the whole post before anything is written.
                If objTran.ApplyDate < dtLockOutDate.AddDays(1) Then
                    '   Tran Date is prior to lock out date
                    Throw New Exception("The apply date of a transaction with a transaction code of " & objTran.OriginalTranCode & " is prior to the locked out transaction date of " & dtLockOutDate.ToShortDateString)
                End If
            End If

            '---------------------------------
            '   Check for accounts
            '---------------------------------

            If objTran.Account.Trim = "" Then
                ' A blank or whitespace-only Account on any transaction also aborts the post
                ' before the database is touched.
                Throw New Exception("At least one of the transactions you are trying to post has a blank debit or credit account.  All revenue items, payment types, and adjustment types must have valid account numbers associated with them.  Prior to September 2008, some clients had not set account numbers on cash-basis revenue items.  With the 2008 enhancements, revenue items flagged as cash basis now use the DEBIT ACCOUNT from the PAYMENT TYPE on the invoice payment record and the CREDIT ACCOUNT from the original REVENUE ITEM on the invoice line item record, but aren’t posted until the payment is received.  If you do not want this functionality to occur, please uncheck the cash-basis box on the associated revenue items and your transactions will post the same as they did prior to the enhancements.  If you have any questions, please contact support@helpdesk.example.")
            End If

            ' Each type feeds its own lists, and Contains keeps the lists free of duplicates, so a
            ' debit and credit pair that shares one LineItemID adds that ID once. Undefined
            ' throws, and any other type value is ignored.
            Select Case objTran.TranType
                Case WelviNo.WC_Transaction.TransactionType.Undefined
                    Throw New Exception("TranType of Undefined is not allowed during a post.  TranID " & objTran.TransactionID)
                Case WelviNo.WC_Transaction.TransactionType.InvoiceLineItem
                    If lngInvoices.Contains(objTran.InvoiceNum) = False Then
                        lngInvoices.Add(objTran.InvoiceNum)
                    End If
                    If lngLineItems.Contains(objTran.LineItemID) = False Then
                        lngLineItems.Add(objTran.LineItemID)
                    End If
                Case WelviNo.WC_Transaction.TransactionType.InvoicePayment
                    If lngPaymentHeaders.Contains(objTran.PaymentHeaderID) = False Then
                        lngPaymentHeaders.Add(objTran.PaymentHeaderID)
                    End If
                    If lngPayments.Contains(objTran.PaymentID) = False Then
                        lngPayments.Add(objTran.PaymentID)
                    End If
                Case WelviNo.WC_Transaction.TransactionType.Adjustment
                    If lngAdjustmentIDs.Contains(objTran.AdjustmentID) = False Then
                        lngAdjustmentIDs.Add(objTran.AdjustmentID)
                    End If
                Case WelviNo.WC_Transaction.TransactionType.UnappliedPayment
                    If lngUnappliedPaymentIDs.Contains(objTran.UnappliedPaymentID) = False Then
                        lngUnappliedPaymentIDs.Add(objTran.UnappliedPaymentID)
                    End If

            End Select
        Next

        ' The lookup runs only when at least one payment header is being posted. It finds invoice
        ' lines whose revenue item is cash basis and that are paid by one of those headers, then
        ' adds their invoice numbers and line IDs to the lists, so those invoices are marked
        ' posted together with the payment.
        If blnDoNotPostInvoiceWithPayment = False Then
            If lngPaymentHeaders.Count > 0 Then
                Dim strSQLCash As String = "Select InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum From InvoiceLineItem " & _
                    "Inner Join RevenueItems on InvoiceLineItem.ItemNum = RevenueItems.ItemNum " & _
                    "Where RevenueItems.CashBasis = 1 AND InvoiceLineItem.LineItemID in (Select InvoicePayments.InvoiceLineItemID From InvoicePayments where InvoicePayments.PaymentHeaderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngPaymentHeaders, False) & "))"
                ' Column 0 of the reader is LineItemID and column 1 is InvoiceNum, matching the
                ' SELECT order; both are read as Int32.
                objData.OpenDataReader(strSQLCash, CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    '   Invoice has a cash basis item will payment applied and its being posted
                    '   add the invoice to the list to be posted.
                    If lngInvoices.Contains(objData.DataReader.GetInt32(1)) = False Then
                        lngInvoices.Add(objData.DataReader.GetInt32(1))
                    End If
                    If lngLineItems.Contains(objData.DataReader.GetInt32(0)) = False Then
                        lngLineItems.Add(objData.DataReader.GetInt32(0))
                    End If
                Loop
                objData.CloseDataReader()

            End If
        End If

        Dim strSQLUpdateInvoice As String = ""
        Dim strSQLUpdateLineItem As String = ""
        Dim strSQLUpdateHeader As String = ""
        Dim strSQLUpdatePayments As String = ""
        Dim strSQLUpdateAdjustments As String = ""
        Dim strSQLUpdateUnApplied As String = ""
        Dim strSQLUpdate As String = ""

        ' The invoice update depends on the line-item list rather than the invoice list. Both
        ' lists are always filled together, both in the type switch and in the cash-basis lookup,
        ' so an invoice number is never collected without a line item.
        If lngLineItems.Count > 0 Then
            strSQLUpdateInvoice = " Update Invoice Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where InvoiceNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngInvoices, False) & ")"
            strSQLUpdateLineItem = " Update InvoiceLineItem Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where InvoiceLineItem.LineItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngLineItems, False) & ")"
        End If

        If lngPaymentHeaders.Count > 0 Then
            strSQLUpdateHeader = " Update PaymentHeader Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where PaymentHeaderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngPaymentHeaders, False) & ")"
        End If
        ' Any here is the same test as Count > 0 on the other lists.
        If lngPayments.Any Then
            strSQLUpdatePayments = " Update InvoicePayments Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where PaymentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngPayments, False) & ")"
        End If
        If lngAdjustmentIDs.Count > 0 Then
            strSQLUpdateAdjustments = " Update Adjustments Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where AdjustmentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngAdjustmentIDs, False) & ")"
        End If
        If lngUnappliedPaymentIDs.Count > 0 Then
            strSQLUpdateUnApplied = " Update UnappliedPayments Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DatePosted) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPostingNumber) & " Where UnappliedPaymentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(lngUnappliedPaymentIDs, False) & ")"
        End If

        ' The parts are joined even when some are empty strings, so a batch of adjustments only
        ' becomes blank lines followed by the adjustment UPDATE. The INSERT statements are
        ' appended after this, and everything goes to the server as one command.
        strSQLUpdate = strSQLUpdateInvoice & " " & vbCrLf & _
            strSQLUpdateLineItem & " " & vbCrLf & _
            strSQLUpdateHeader & " " & vbCrLf & _
            strSQLUpdatePayments & " " & vbCrLf & _
            strSQLUpdateAdjustments & " " & vbCrLf & _
            strSQLUpdateUnApplied

        Try

            '--------------------------------------------
            '   Create Transaction Record - Insert String...
            '--------------------------------------------
            For Each objTran As WC_Transaction In Transactions
                ' The posting fields are stamped onto the in-memory objects before their INSERT
                ' text is built. The caller's objects therefore carry the batch number and poster
                ' afterwards, even if the command later fails. DateCreated and DateChanged keep
                ' whatever values the objects already had.
                objTran.DatePosted = DatePosted
                objTran.Batch_Posting = BatchPostingNumber
                objTran.ChangedBy = PostedBy
                strSQLUpdate &= vbCrLf & " " & Me.GetInsertSQL(objTran)
            Next
            ' Every UPDATE and INSERT runs in this single call inside the caller's transaction, so
            ' they succeed or fail together only to the extent the caller commits or rolls back.
            ' The new TransactionIDs are not read back into the objects.
            objData.ExecuteInsertCommand(strSQLUpdate, TransactionConnection, TransactionObject)
        Catch ex As System.Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

        ' blnError is still False at this point; every failure path above leaves by throwing.
        Return blnError

    End Function

#End Region

    ''' <summary>
    ''' Loads the listed transactions with one IN query. The order of the result follows the reader,
    ''' not the order of the IDs passed in.
    ''' </summary>
    Public Function GetTransactionsList(ByVal TransactionIDs As List(Of Integer)) As List(Of WC_Transaction)
        Dim objList As New List(Of WC_Transaction)
        Dim objData As New WC_Data("")
        Try
            ' An empty ID list skips the query and returns an empty list, which also avoids
            ' building an empty IN () clause.
            If TransactionIDs.Count > 0 Then
                Dim strSQL As String = "Select * From Transactions Where TransactionID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(TransactionIDs, False) & ")"
                objData.OpenDataReader(strSQL, Data.CommandType.Text, Nothing)
                Do While objData.DataReader.Read
                    Dim objTransaction As New WC_Transaction
                    MapDataReaderToObject(objData.DataReader, objTransaction)
                    ' The original-value snapshot is taken after mapping, so the snapshot matches
                    ' what was just read from the database.
                    objTransaction.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objList.Add(objTransaction)
                Loop
                objData.CloseDataReader()
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try
        Return objList
    End Function

    ''' <summary>
    ''' Expands each detail into its debit and credit pair, stamped with the current user and time,
    ''' and adds them to the result in debit-then-credit order.
    ''' </summary>
    Public Function GetTransactionsFromTransactionDetail(ByVal TransactionDetailList As List(Of WC_TransactionDetail)) As List(Of WC_Transaction)
        Dim NewTransactionList As New List(Of WC_Transaction)
        For Each objDetail As WC_TransactionDetail In TransactionDetailList
            Dim NewTrans As List(Of WC_Transaction) = GetDebitAndCreditTransactionFromTransactionDetail(objDetail, WC_ApplicationManager.ApplicationInstance.WC_Username, Date.Now)

            ' The called method either returns exactly two items or throws, so this check never
            ' skips a detail that produced a pair.
            If NewTrans.Count > 0 Then
                NewTransactionList.Add(NewTrans.Item(0))
                NewTransactionList.Add(NewTrans.Item(1))
            End If
        Next

        Return NewTransactionList
    End Function

    ''' <summary>
    ''' Orders details by AccountNum, then by ApplyDate when the accounts are equal. For example,
    ''' two details with the same account are ordered by apply date, and details with different
    ''' accounts are ordered by account regardless of their dates.
    ''' </summary>
    Private Function Comparer(x As WC_TransactionDetail, y As WC_TransactionDetail) As Integer
        Dim returnvalue As Integer = x.AccountNum.CompareTo(y.AccountNum)
        If returnvalue = 0 Then
            returnvalue = x.ApplyDate.CompareTo(y.ApplyDate)
        End If
        Return returnvalue
    End Function

#Region "Mapping Functions"
    ''' <summary>
    ''' Copies each Transactions column that the reader actually contains into the matching
    ''' property, so a partial SELECT leaves the other properties at their current values.
    ''' Properties with no column in this list, such as InvoiceNum, are never filled from the
    ''' reader.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Transaction)
        If WC_Data.DataReaderHasColumn("TransactionID", DataReader) = True Then
            obj.TransactionID = WC_Data.GetDataReaderItemValue("TransactionID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ApplyDate", DataReader) = True Then
            obj.ApplyDate = WC_Data.GetDataReaderItemValue("ApplyDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("EntryDate", DataReader) = True Then
            obj.EntryDate = WC_Data.GetDataReaderItemValue("EntryDate", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then
            obj.DatePosted = WC_Data.GetDataReaderItemValue("DatePosted", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Account", DataReader) = True Then
            obj.Account = WC_Data.GetDataReaderItemValue("Account", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("LineItemID", DataReader) = True Then
            obj.LineItemID = WC_Data.GetDataReaderItemValue("LineItemID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentID", DataReader) = True Then
            obj.PaymentID = WC_Data.GetDataReaderItemValue("PaymentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("PaymentHeaderID", DataReader) = True Then
            obj.PaymentHeaderID = WC_Data.GetDataReaderItemValue("PaymentHeaderID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AdjustmentID", DataReader) = True Then
            obj.AdjustmentID = WC_Data.GetDataReaderItemValue("AdjustmentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("UnappliedPaymentID", DataReader) = True Then
            obj.UnappliedPaymentID = WC_Data.GetDataReaderItemValue("UnappliedPaymentID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("OriginalTranCode", DataReader) = True Then
            obj.OriginalTranCode = WC_Data.GetDataReaderItemValue("OriginalTranCode", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then
            obj.Batch_Posting = WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DebitAmount", DataReader) = True Then
            obj.DebitAmount = WC_Data.GetDataReaderItemValue("DebitAmount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("CreditAmount", DataReader) = True Then
            obj.CreditAmount = WC_Data.GetDataReaderItemValue("CreditAmount", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("AccountingPackageID", DataReader) = True Then
            obj.AccountingPackageID = WC_Data.GetDataReaderItemValue("AccountingPackageID", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("DefRevRecog", DataReader) = True Then
            obj.DefRevRecog = WC_Data.GetDataReaderItemValue("DefRevRecog", DataReader)
        End If
        If WC_Data.DataReaderHasColumn("ClassType", DataReader) = True Then
            obj.ClassType = WC_Data.GetDataReaderItemValue("ClassType", DataReader)
        End If

    End Sub

    ''' <summary>
    ''' Turns one detail into two linked transactions that share the amount: the debit side carries
    ''' it in DebitAmount and the credit side in CreditAmount. The detail's type decides which
    ''' source ID field both sides carry.
    ''' </summary>
    Public Function GetDebitAndCreditTransactionFromTransactionDetail(objDetail As WC_TransactionDetail, ByVal ChangedBy As String, ByVal DateChanged As DateTime) As List(Of WC_Transaction)
        Dim newTransactionList As New List(Of WC_Transaction)

        Dim tranType As WC_Transaction.TransactionType = WC_TransactionDetailManager.GetTranType(objDetail)
        Dim classManager As New WC_ClassTypeManager
        Dim newDebitTran As New WC_Transaction
        Dim newCreditTran As New WC_Transaction
        Dim amount As Double = 0
        Dim DebitAccount As String = ""
        Dim CreditAccount As String = ""
        Dim DebitAccountDescr As String = ""
        Dim CreditAccountDescr As String = ""
        Dim classType As String = ""
        Dim qboClassId As String = ""

        ' A negative amount is made positive and the accounts and descriptions are swapped. For
        ' example, a TranAmount of -25.126 becomes 25.13, posted as a debit to the detail's credit
        ' account and a credit to its debit account, so both amount columns stay non-negative.
        If objDetail.TranAmount < 0 Then
            amount = Math.Round(objDetail.TranAmount * -1, 2)
            DebitAccount = objDetail.CreditAccount
            CreditAccount = objDetail.DebitAccount
            DebitAccountDescr = objDetail.CreditAccountDescr
            CreditAccountDescr = objDetail.DebitAccountDescr
        Else
            amount = Math.Round(objDetail.TranAmount, 2)
            DebitAccount = objDetail.DebitAccount
            CreditAccount = objDetail.CreditAccount
            DebitAccountDescr = objDetail.DebitAccountDescr
            CreditAccountDescr = objDetail.CreditAccountDescr
        End If

        ' A missing account becomes an empty string, so a blank side passes through here and is
        ' rejected later by the blank-account check in PostTransactions.
        If CreditAccount Is Nothing Then
            CreditAccount = ""
        End If

        If DebitAccount Is Nothing Then
            DebitAccount = ""
        End If

        ' An empty class name is replaced with "None", so a class-bearing side never carries an
        ' empty class.
        classType = classManager.GetClassTypeByID(objDetail.ClassTypeID).ClassType
        If classType = "" Then
            classType = "None"
        End If

        qboClassId = objDetail.QboClassId

        ' Only the four posting types are mapped; any other type, including Undefined, throws
        ' before either transaction is filled.
        Select Case tranType
            Case WC_Transaction.TransactionType.InvoiceLineItem
                newDebitTran.LineItemID = objDetail.TranID
                newDebitTran.InvoiceNum = objDetail.InvoiceNum

                newCreditTran.LineItemID = objDetail.TranID
                newCreditTran.InvoiceNum = objDetail.InvoiceNum
            Case WC_Transaction.TransactionType.InvoicePayment
                newDebitTran.PaymentID = objDetail.TranID
                newDebitTran.PaymentHeaderID = objDetail.PaymentHeaderID

                newCreditTran.PaymentID = objDetail.TranID
                newCreditTran.PaymentHeaderID = objDetail.PaymentHeaderID

            Case WC_Transaction.TransactionType.Adjustment
                newDebitTran.AdjustmentID = objDetail.TranID

                newCreditTran.AdjustmentID = objDetail.TranID

            Case WC_Transaction.TransactionType.UnappliedPayment
                newDebitTran.UnappliedPaymentID = objDetail.TranID

                newCreditTran.UnappliedPaymentID = objDetail.TranID
            Case Else
                Throw New Exception("TransactionType not supported for transaction detail to summary mapping.")

        End Select


        'Map Debit Transaction
        newDebitTran.OriginalTransactionDetail = objDetail
        newDebitTran.ApplyDate = objDetail.ApplyDate
        newDebitTran.Account = DebitAccount
        newDebitTran.AccountDescr = DebitAccountDescr
        newDebitTran.Descr = objDetail.Descr
        newDebitTran.DebitAmount = amount
        newDebitTran.CreditAmount = 0
        newDebitTran.OriginalTranCode = objDetail.TranCode
        newDebitTran.AccountingPackageID = objDetail.AccountingPackageID
        newDebitTran.ChangedBy = ChangedBy
        newDebitTran.DateCreated = DateChanged
        newDebitTran.DateChanged = DateChanged
        ' The debit side gets no class by default. Only the adjustment case below gives it one.
        newDebitTran.ClassType = ""
        newDebitTran.QboClassId = ""

        ' Class is applied to Adjustment only when InvoiceLineItemId exists, (otherwise, class will be applied to Unapplied payment which will not be posted)
        If tranType = WC_Transaction.TransactionType.Adjustment AndAlso objDetail.Adjustment_InvoiceLineItemId > 0 Then
            ' An adjustment that is tied to an invoice line (Adjustment_InvoiceLineItemId > 0)
            ' carries its class on the debit side.
            newDebitTran.ClassType = classType
            newDebitTran.QboClassId = If(String.IsNullOrWhiteSpace(qboClassId), "", qboClassId)
        End If


        newDebitTran.IntacctDepartmentID = objDetail.IntacctDepartmentID
        newDebitTran.IntacctLocationID = objDetail.IntacctLocationID

        'Map Credit Transaction
        newCreditTran.OriginalTransactionDetail = objDetail
        newCreditTran.ApplyDate = objDetail.ApplyDate
        newCreditTran.Account = CreditAccount
        newCreditTran.AccountDescr = CreditAccountDescr
        newCreditTran.Descr = objDetail.Descr
        newCreditTran.DebitAmount = 0
        newCreditTran.CreditAmount = amount
        newCreditTran.OriginalTranCode = objDetail.TranCode
        newCreditTran.AccountingPackageID = objDetail.AccountingPackageID
        newCreditTran.ChangedBy = ChangedBy
        newCreditTran.DateCreated = DateChanged
        newCreditTran.DateChanged = DateChanged
        ' The credit side carries the class by default, which covers invoice lines, payments,
        ' unapplied payments and adjustments without an invoice line.
        newCreditTran.ClassType = classType
        newCreditTran.QboClassId = If(String.IsNullOrWhiteSpace(qboClassId), "", qboClassId)

        ' Class is applied to PAYMENT only when InvoiceLineItemId doesn't exist, otherwise Class is applied to invoice and posted when Invoice is posted
        If tranType = WC_Transaction.TransactionType.Adjustment AndAlso objDetail.Adjustment_InvoiceLineItemId <> 0 Then
            ' This moves the class off the credit side for an adjustment linked to an invoice
            ' line, so only one side of the pair has it. A negative line ID fails the debit test
            ' above but passes this one, so it leaves both sides without a class.
            newCreditTran.ClassType = ""
            newCreditTran.QboClassId = ""
        End If

        newCreditTran.IntacctDepartmentID = objDetail.IntacctDepartmentID
        newCreditTran.IntacctLocationID = objDetail.IntacctLocationID

        'Link Debit / Credit transactions
        newCreditTran.DebitTransaction = newDebitTran
        newDebitTran.CreditTransaction = newCreditTran

        ' The debit is added first and the credit second; GetTransactionsFromTransactionDetail
        ' reads them by index 0 and 1.
        newTransactionList.Add(newDebitTran)
        newTransactionList.Add(newCreditTran)

        Return newTransactionList
    End Function
#End Region

End Class
