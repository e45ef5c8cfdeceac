' Collects general-ledger entries as rows in the first table of dsGLEntries and posts them as
' balanced debit/credit pairs. Rows come either from outside callers through AddGLEntry or from
' editing in the grid. GetData loads the accounting packages and their accounts only once,
' whichever of Load or AddGLEntry runs first, and mbol_InitialLoadComplete records that it has
' run. On posting, each row is written as two local transaction records inside one SQL transaction
' and is also sent to the selected package's external system, chosen by PackageType. The commit
' happens only after the loop has handled every row. Handler errors are recorded through IG_Error
' and shown in a message box.
#Region "Imports"
Imports Microsoft.VisualBasic
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports System.Data.sqlclient
#End Region

Public Class frmGLEntry


#Region "Variables"
    ''' <summary>
    ''' Set to True at the end of GetData, even when no packages exist, so the lists are never
    ''' loaded a second time. AddGLEntry can run before the form is shown, so both it and Load check
    ''' this flag.
    ''' </summary>
    Private mbol_InitialLoadComplete As Boolean = False
#End Region

#Region "Set Defaults"
    ''' <summary>
    ''' cmdPost_Click reads this picker once per post. The local record gets only the date part
    ''' through ToShortDateString, while GP and QuickBooks receive the full Date value.
    ''' </summary>
    Public Sub SetDefaultApplyDate(ByVal dte As Date)
        dteApplyDateControl.Value = dte
    End Sub

    ''' <summary>
    ''' When this is greater than zero, GetData preselects that package and locks the dropdown. It
    ''' must be set before GetData runs, that is before Load or the first AddGLEntry, or it has no
    ''' effect.
    ''' </summary>
    Private mint_AllowAccountingPackageID As Integer = 0
    Public Property AllowAccountingPackageID() As Integer
        Get
            Return mint_AllowAccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AllowAccountingPackageID = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Appends one pending row that is only posted later by cmdPost_Click. The ID arguments are
    ''' stored as given and copied onto both transaction records that the row produces.
    ''' </summary>
    Public Sub AddGLEntry(ByVal AccountingPackageID As Integer, ByVal DebitAccount As String, ByVal CreditAccount As String, ByVal Amount As Double, ByVal DeferredRevenueRecognitionEntry As Boolean, ByVal Notes As String, ByVal InvoiceLineItemID As Integer, ByVal PaymentID As Integer, ByVal AdjustmentID As Integer, ByVal UnappliedPaymentID As Integer)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Loading the lists first lets the grid's account combo columns resolve the
            ' DebitAccount and CreditAccount values of the new row.
            If mbol_InitialLoadComplete = False Then
                GetData()
            End If
            ' Direction comes from which account is debited and which is credited, never from the
            ' sign, so a call with -125.50 stores 125.50.
            If Amount < 0 Then
                Amount = Amount * -1
            End If

            Dim drGLEntry As DataRow
            drGLEntry = dsGLEntries.Tables(0).NewRow()
            drGLEntry("AccountingPackageID") = AccountingPackageID
            drGLEntry("DebitAccount") = DebitAccount
            drGLEntry("CreditAccount") = CreditAccount
            drGLEntry("Amount") = Amount
            drGLEntry("DefRevRecog") = DeferredRevenueRecognitionEntry
            drGLEntry("Notes") = Notes
            drGLEntry("InvoiceLineItemID") = InvoiceLineItemID
            drGLEntry("PaymentID") = PaymentID
            drGLEntry("AdjustmentID") = AdjustmentID
            drGLEntry("UnappliedPaymentID") = UnappliedPaymentID
            dsGlEntries.Tables(0).Rows.Add(drGLEntry)

        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = Date.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This sits after the Try block, and neither Catch rethrows, so the cursor is restored
        ' whether or not adding the row failed.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmGLEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The context menu's MenuItem1 is handled by DeleteEntryToolStripMenuItem_Click, which
            ' removes the current row.
            gvGLEntries.ContextMenu = ContextMenu1

            Dim FormSetUp As New FormSetUp
            FormSetUp.ApplyDefaults(Me)

            Dim IGBatch As New IG_Batch
            ' The batch number for the current year is later used as BatchPosting on every record.
            ' QuickBooks also gets its first 11 characters as RefNumber, and it appears in the
            ' memos.
            txtBatch.Text = IGBatch.GetBatchNumber(Date.Now.Year)

            ' Skips loading when AddGLEntry has already triggered GetData.
            If mbol_InitialLoadComplete = False Then
                GetData()
            End If
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = Date.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the package dropdown, applies any fixed package and loads that package's accounts.
    ''' Exceptions are rethrown so the calling handler logs and shows them.
    ''' </summary>
    Private Sub GetData()
        Try
            Dim IGAP As New IG_AccountingPackages

            Dim dtAPackage As DataTable
            dtAPackage = IGAP.GetAccountingPackagesList(0, True, "None")

            Dim dtAPackage2 As DataTable
            dtAPackage2 = IGAP.GetAccountingPackagesList(0, True, "None")

            ddAccountingPackage.DataSource = dtAPackage
            ddAccountingPackage.ValueMember = "AccountingPackageID"
            ddAccountingPackage.DisplayMember = "Name"

            ' With an empty list, SelectedItem would have no row to read, so accounts are left
            ' unloaded and the combo columns stay empty.
            If dtAPackage.Rows.Count > 0 Then
                If mint_AllowAccountingPackageID > 0 Then
                    ' Selecting a value can also fire SelectedIndexChanged, which loads accounts.
                    ' The explicit call below makes sure the columns match the final selection
                    ' either way.
                    ddAccountingPackage.SelectedValue = mint_AllowAccountingPackageID
                    ddAccountingPackage.Enabled = False
                End If
                Dim AccountingPackageID As Integer
                ' SelectedItem is a DataRowView because the DataSource is a DataTable, so the ID
                ' is read from the row instead of through SelectedValue.
                AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView).Item("AccountingPackageID"))
                GetAccounts(AccountingPackageID)
            End If
            mbol_InitialLoadComplete = True

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the debit and credit combo columns from the chosen package's accounts. Each column
    ''' gets its own DataTable, cells store AccountNum, and the user sees Descr.
    ''' </summary>
    Private Sub GetAccounts(ByVal AccountingPackageID As Integer)
        Try
            Dim ig_accounts As New IG_Accounts
            Dim dtAccounts As DataTable
            Dim dtAccounts2 As DataTable
            Dim dtAccountsDebit As DataTable
            Dim dtAccountsCredit As DataTable
            dtAccounts = ig_accounts.GetAccounts(True, False, AccountingPackageID, True)
            dtAccounts2 = ig_accounts.GetAccounts(True, False, AccountingPackageID, True)
            dtAccountsDebit = ig_accounts.GetAccounts(True, False, AccountingPackageID, True)
            dtAccountsCredit = ig_accounts.GetAccounts(True, False, AccountingPackageID, True)

            ' Cell values in existing rows must still appear in the new list, or the grid cannot
            ' display them after a package change.
            DebitAccountDataGridViewTextBoxColumn.DataSource = dtAccountsDebit
            DebitAccountDataGridViewTextBoxColumn.ValueMember = "AccountNum"
            DebitAccountDataGridViewTextBoxColumn.DisplayMember = "Descr"

            CreditAccountDataGridViewTextBoxColumn.DataSource = dtAccountsCredit
            CreditAccountDataGridViewTextBoxColumn.ValueMember = "AccountNum"
            CreditAccountDataGridViewTextBoxColumn.DisplayMember = "Descr"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Closing discards any unposted rows, since they exist only in this form's dataset.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPost.Click

        Try
            Dim QBFC_Result As DialogResult
            ' Answering No leaves the rows untouched so they can still be edited or posted later.
            QBFC_Result = MessageBox.Show("Are you sure you want to post these General Ledger Entries?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If QBFC_Result = Windows.Forms.DialogResult.Yes Then


                Dim igTransH As New IG_Transactions
                Dim igAP As New IG_AccountingPackages

                Dim dateCreated As Date = Date.Now
                Dim dteApplyDate As Date = dteApplyDateControl.Value()

                ' All local inserts share this object's connection, which is opened below and
                ' closed after the commit.
                Dim ig_Data As New IG_Data("")

                Dim AccountingPackageID As Integer
                AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView).Item("AccountingPackageID"))

                Dim drAccountingPackage As dsAccountingPackages.AccountingPackagesRow
                ' The package row supplies PackageType and the connection details for GP or
                ' QuickBooks.
                drAccountingPackage = igAP.GetAccountingPackageDataRow(AccountingPackageID)

                ig_Data.Connection.Open()
                Dim dbTrans As SqlClient.SqlTransaction
                ' One transaction covers the local inserts for every row, and it is committed only
                ' after the loop finishes.
                dbTrans = ig_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

                ' Each grid row produces two local records, a debit and a credit, plus one
                ' external posting.
                For Each dr As DataRow In dsGLEntries.Tables(0).Rows
                    Dim BatchPosting As String = txtBatch.Text.Trim()
                    Dim Desc As String = dr("Notes").ToString.Trim()
                    Dim Acct As String = dr("DebitAccount").ToString.Trim()
                    Dim CreditAcct As String = dr("CreditAccount").ToString.Trim()
                    ' Rounding to two places, for example 12.3456 to 12.35, gives the debit
                    ' record, the credit record and the external lines exactly the same amount.
                    Dim TranAmount As Double = Math.Round(CDbl(dr("Amount")), 2)
                    Dim DeferredRevenueRecogEntry As Boolean = CBool(dr("DefRevRecog"))
                    ' The same igTransH object is reused for every insert, and its properties keep
                    ' their values between calls. Each link ID is therefore reset here before
                    ' being set from the row, and PaymentHeaderID stays 0.
                    igTransH.AdjustmentID = 0
                    igTransH.LineItemID = 0
                    igTransH.PaymentHeaderID = 0
                    igTransH.PaymentID = 0
                    igTransH.UnappliedPaymentID = 0

                    igTransH.LineItemID = CInt(dr("InvoiceLineItemID"))
                    igTransH.PaymentID = CInt(dr("PaymentID"))
                    igTransH.AdjustmentID = CInt(dr("AdjustmentID"))
                    igTransH.UnappliedPaymentID = CInt(dr("UnappliedPaymentID"))


                    igTransH.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ' Every timestamp comes from dateCreated, captured once before the loop, so
                    ' all records in one post carry the same time.
                    igTransH.DateChanged = dateCreated.ToString()
                    igTransH.DateCreated = dateCreated.ToString()
                    igTransH.EntryDate = dateCreated.ToString()
                    igTransH.DatePosted = dateCreated.ToString()
                    igTransH.ApplyDate = dteApplyDate.ToShortDateString()
                    igTransH.OriginalTranCode = ""

                    igTransH.Descr = Desc

                    igTransH.BatchPosting = BatchPosting
                    igTransH.AccountingPackageID = AccountingPackageID

                    If DeferredRevenueRecogEntry = True Then
                        igTransH.DefRevRecog = 1
                    Else
                        igTransH.DefRevRecog = 0
                    End If

                    ' The debit record carries the amount in DebitAmount and zero in CreditAmount.
                    igTransH.Account = Acct
                    igTransH.DebitAmount = TranAmount
                    igTransH.CreditAmount = 0
                    igTransH.InsertTransactions(dbTrans, ig_Data.Connection)

                    '3-10-10: START: note: the following code was added to fix a problem where for 
                    'deferred revenue entries the credit amount was -0.00
                    'used to use "-TranAmount" insead of "0"
                    igTransH.Account = CreditAcct
                    ' Only the account and amounts change for the credit record, so every other
                    ' property set above is reused as is.
                    igTransH.DebitAmount = 0
                    igTransH.CreditAmount = TranAmount
                    igTransH.InsertTransactions(dbTrans, ig_Data.Connection)

                    ' Type 2 builds a debit node and a credit node, then creates one GP entry per
                    ' grid row, all under the same batch.
                    If drAccountingPackage.PackageType = 2 Then
                        Dim IGMDGP As New IG_MicrosoftDynamics_GP(drAccountingPackage.MDGP_ConnectionString)
                        IGMDGP.AddGLLineItemNode(Acct, BatchPosting, TranAmount, 0, Desc, dteApplyDate)
                        IGMDGP.AddGLLineItemNode(CreditAcct, BatchPosting, 0, TranAmount, Desc, dteApplyDate)
                        IGMDGP.CreateGLEntry(BatchPosting, Desc, dteApplyDate)
                    ElseIf drAccountingPackage.PackageType = 1 Then
                        '3-10-10: END

                        Dim IGQB As New IG_QuickBooks
                        ' A new QuickBooks connection is made for each grid row, and the request
                        ' set is cleared so that only this account query is sent.
                        IGQB.ConnectToQuickBooks(drAccountingPackage.QB_ApplicationDirectory, drAccountingPackage.QB_CompanyFile)
                        IGQB.QBRequestMsgSet.ClearRequests()
                        Dim QBFCAD As QBFC4Lib.IAccountQuery
                        QBFCAD = IGQB.QBRequestMsgSet.AppendAccountQueryRq
                        Dim QBFCORAL As QBFC4Lib.IORAccountListQuery
                        QBFCORAL = QBFCAD.ORAccountListQuery
                        ' Both account full names go into a single query, so one response covers
                        ' the debit and the credit account.
                        QBFCORAL.FullNameList.Add(Acct)
                        QBFCORAL.FullNameList.Add(CreditAcct)
                        'request results
                        IGQB.GetQBRequest(QBFC4Lib.ENResponseType.rtAccountQueryRs)
                        Dim QBRet As QBFC4Lib.IAccountRetList
                        QBRet = IGQB.QBResponse.Detail
                        Dim AccountsExist As Boolean = False
                        Try
                            'If no errors then both accounts exist
                            If Not QBRet.Count = 0 Then
                                AccountsExist = True
                            Else
                                AccountsExist = False
                            End If
                        Catch ex As Exception
                            AccountsExist = False
                        End Try
                        If AccountsExist = False Then
                            ' Throwing here leaves the loop before dbTrans.Commit, and the outer
                            ' Catch logs and shows this message.
                            Throw New Exception("Could not find one of the accounts (" & Acct & " or " & CreditAcct & ") in QuickBooks.  Please set up these account in QuickBooks before proceeding.")
                        Else

                            'start journal add
                            IGQB.QBRequestMsgSet.ClearRequests()
                            Dim qbfcJournalEntryAdd As QBFC4Lib.IJournalEntryAdd
                            qbfcJournalEntryAdd = IGQB.QBRequestMsgSet.AppendJournalEntryAddRq
                            qbfcJournalEntryAdd.TxnDate.SetValue(dteApplyDate)
                            ' Only the first 11 characters of the batch text are kept, so
                            ' "ABCDEFGHIJKLMN" becomes "ABCDEFGHIJK".
                            qbfcJournalEntryAdd.RefNumber.SetValue(Microsoft.VisualBasic.Left(txtBatch.Text, 11))
                            qbfcJournalEntryAdd.Memo.SetValue("SyvaTix Export Batch " & txtBatch.Text)

                            Dim qbfcJournalCreditLine As QBFC4Lib.IJournalCreditLine
                            ' The credit line and the debit line use the same rounded amount, so
                            ' the journal entry balances.
                            qbfcJournalCreditLine = qbfcJournalEntryAdd.ORJournalLineList.Append.JournalCreditLine
                            qbfcJournalCreditLine.AccountRef.FullName.SetValue(CreditAcct)
                            qbfcJournalCreditLine.Amount.SetValue(TranAmount)
                            qbfcJournalCreditLine.Memo.SetValue("SyvaTix Export Batch " & txtBatch.Text)

                            Dim qbfcJournalDebitLine As QBFC4Lib.IJournalDebitLine
                            qbfcJournalDebitLine = qbfcJournalEntryAdd.ORJournalLineList.Append.JournalDebitLine
                            qbfcJournalDebitLine.AccountRef.FullName.SetValue(Acct)
                            qbfcJournalDebitLine.Amount.SetValue(TranAmount)
                            qbfcJournalDebitLine.Memo.SetValue("SyvaTix Export Batch " & txtBatch.Text)

                            IGQB.GetQBRequest(QBFC4Lib.ENResponseType.rtJournalEntryAddRs)

                            'Get the QuickBooks Id
                            Dim qbfcJournalEntryRet As QBFC4Lib.IJournalEntryRet
                            qbfcJournalEntryRet = IGQB.QBResponse.Detail
                        End If '"If AccountsExist = False Then"
                    Else
                        ' Any other package type stops the post at the first row, before the
                        ' commit.
                        Throw New Exception("This accounting package must be of type MDGP or Quickbooks.")
                    End If
                Next
                ' The commit is reached only after every row has been inserted and sent to the
                ' external system without an exception.
                dbTrans.Commit()
                ig_Data.Connection.Close()
                ig_Data.Dispose()
                MessageBox.Show("Entries posted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Disabling Post means the rows still in the grid cannot be posted a second time
                ' from this form instance.
                cmdPost.Enabled = False
            End If


        Catch ex As Exception
            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Now.ToString
            IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current grid row from its table. AcceptChanges leaves the table with no pending
    ''' changes, so the deleted row is not posted.
    ''' </summary>
    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            If CType(BindingSource1.Current, System.Data.DataRowView).DataView.Table.Rows.Count > 0 Then

                Dim row As DataRow = CType(BindingSource1.Current, System.Data.DataRowView).Row
                Dim table As DataTable = row.Table
                table.Rows.Remove(row)
                table.AcceptChanges()
            End If
        Catch ex As Exception
            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Now.ToString
            IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the account combo columns for the newly chosen package. Rows already in the grid
    ''' keep their stored account numbers.
    ''' </summary>
    Private Sub ddAccountingPackage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAccountingPackage.SelectedIndexChanged
        Try
            Dim AccountingPackageID As Integer
            AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView).Item("AccountingPackageID"))
            GetAccounts(AccountingPackageID)
        Catch ex As Exception
            Dim IG_Error As New IG_Error
            IG_Error.ErrorDate = Now.ToString
            IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IG_Error.StackTrace = ex.StackTrace
            IG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IG_Error.InnerException = ex.InnerException.ToString
            End If
            IG_Error.FormName = Me.Name
            IG_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
