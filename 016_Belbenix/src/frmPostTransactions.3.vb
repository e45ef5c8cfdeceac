' Loads unposted transactions into an editable grid and rebuilds from them a journal-entry grid
' that totals each account's debits and credits per apply date, then lets the user post them. On
' load, GetSetUp fills the accounting-package list and resets the controls, then GetTransactions
' fills DsTransactions1 from a stored procedure, installs the account editors, and calls
' FormatGrid to build the journal grid and totals. Editing an account cell or deleting rows runs
' FormatGrid again, so the journal grid follows the transaction dataset. CheckForBlankAccounts
' keeps the Report and Post buttons disabled until there is at least one transaction and none has
' a blank account.
Imports System.Data.SqlClient
Imports BelreNo

Public Partial Class frmPostTransactions
    Inherits WC_WindowsForm

#Region "Class Variables"
#End Region

#Region "Controls"
#End Region

#Region "Form & Control Events"

    ''' <summary>
    ''' GetSetUp must run before GetTransactions, because GetTransactions reads
    ''' ddAccountingPackage.SelectedItem and ddTranType.Text, which GetSetUp fills and selects.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        GetSetUp()

        ' Setting the flag here makes GetTransactions run CheckForBlankAccounts on the first load,
        ' which is the only place the Report and Post buttons can be enabled again.
        mbol_NeedsBlankCheck = True

        GetTransactions()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Disposes the form's base resources once the window has closed.
    ''' </summary>
    Private Sub frm_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Puts the form in its starting state: both action buttons disabled, the first transaction
    ''' type selected, and the accounting-package drop-down filled and set up.
    ''' </summary>
    Private Sub GetSetUp()
        Dim dfDefaults As FormSetUp = New FormSetUp

        dfDefaults.ApplyDefaults(Me)

        'Since we're getting the transactions again, we should always disable the reporting button.
        'Any newly displayed transactions should temporarily disable the reporting button
        'until they check for blank account numbers.
        Me.cmdReport.Enabled = False
        Me.cmdPost.Enabled = False

        'Set ddTranType to index 0 -- ALL
        ddTranType.SelectedIndex = 0

        ' The package list decides whether journal entries can be created. It must leave
        ' ddAccountingPackage with at least one row, because later code casts SelectedItem to
        ' DataRowView.
        Dim ap As IG_AccountingPackages = New IG_AccountingPackages
        Dim dtAccountingPackages As DataTable = New DataTable
        dtAccountingPackages = ap.GetAccountingPackagesList(0, True, "None")

        ' With rows, the drop-down binds to the returned table, and the journal-entry option is
        ' checked and enabled when either package test on the object is true. Otherwise the
        ' checkbox keeps the state it already had.
        If dtAccountingPackages.Rows.Count > 0 Then
            Me.ddAccountingPackage.DataSource = dtAccountingPackages
            Me.ddAccountingPackage.ValueMember = "AccountingPackageID"
            Me.ddAccountingPackage.DisplayMember = "Name"

            If ap.UsesMicrosoftDynamicsGPAccountingPackage Or ap.UsesQuickBooksAccountingPackage Then
                Me.chkCreateJE.Checked = True
                Me.chkCreateJE.Enabled = True
            End If
        Else
            ' An empty list is replaced by a one-row table with Name "None" and
            ' AccountingPackageID 0, using the same column names. The casts in GetTransactions and
            ' GetTransactionGridCellEditors then still find a DataRowView, and the package ID 0 is
            ' sent.
            Dim dtAccountingPackage As DataTable = New DataTable

            Dim dcName As DataColumn = New DataColumn("Name", GetType(System.String))
            Dim dcPackageID As DataColumn = New DataColumn("AccountingPackageID", GetType(System.Int32))

            dtAccountingPackage.Columns.Add(dcName)
            dtAccountingPackage.Columns.Add(dcPackageID)

            Dim drRow As DataRow = dtAccountingPackage.NewRow

            drRow.Item(0) = "None"
            drRow.Item(1) = 0

            dtAccountingPackage.Rows.Add(drRow)

            Me.ddAccountingPackage.DataSource = dtAccountingPackage
            Me.ddAccountingPackage.ValueMember = "AccountingPackageID"
            Me.ddAccountingPackage.DisplayMember = "Name"

            ' With only the "None" row there is nothing to choose, so the drop-down and the
            ' journal-entry option are locked and unchecked.
            Me.ddAccountingPackage.Enabled = False
            Me.chkCreateJE.Checked = False
            Me.chkCreateJE.Enabled = False

        End If

        SetAccountingPackageSpecificUIDisplay()

        ap = Nothing

    End Sub

    ''' <summary>
    ''' Returns True if any live transaction row has a debit or credit account that is empty or only
    ''' whitespace. A DBNull account becomes "" through ToString, so it also counts as blank.
    ''' </summary>
    Private Function HasBlankAccountNumbers() As Boolean
        Dim bolHasBlankAccountNumber As Boolean = False
        Try
            For Each drTransaction As DataRow In Me.DsTransactions1.Tables(0).Rows
                ' The fields of a row marked Deleted can't be read through the indexer, so such
                ' rows are skipped instead of failing the check.
                If drTransaction.RowState = DataRowState.Deleted Then
                    Continue For
                End If
                Dim strDebitAccount As String = drTransaction("DebitAccount").ToString
                Dim strCreditAccount As String = drTransaction("CreditAccount").ToString
                ' The loop keeps going after the first blank is found. The result only records
                ' whether at least one row had one.
                If strDebitAccount.Trim = "" Or strCreditAccount.Trim = "" Then
                    bolHasBlankAccountNumber = True
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return bolHasBlankAccountNumber
    End Function

    ''' <summary>
    ''' Reloads the transaction grid and everything derived from it. It clears the grids and totals,
    ''' fills DsTransactions1 from the stored procedure, attaches the account editors, rebuilds the
    ''' journal grid, rebinds, fetches a batch number, and optionally runs the blank-account check.
    ''' </summary>
    Private Sub GetTransactions()

        Try

            ' The grid is unbound while the dataset is cleared and refilled, and bound again only
            ' after the editors and journal totals are ready. The totals are reset to "0.00" so an
            ' empty result shows zeros.
            Me.dgTransactions.DataSource = Nothing
            Me.dgJournalEntries.DataRows.Clear()
            Me.DsTransactions1.Clear()
            Me.txtTotalTransactions.Text = "0.00"
            Me.txtTotalDebits.Text = "0.00"
            Me.txtTotalCredits.Text = "0.00"

            Dim strSQL As String = "WC_GetTransactionsPosted_WithCashBasisAccountDataAndAcctPackageID_LineItemPostingDetail__TranTypeParam2"
            Dim dtpStartDate As DateTime
            Dim dtpEndDate As DateTime
            ' "Show all unposted" replaces the pickers with a fixed wide range, so every unposted
            ' transaction inside those bounds is fetched whatever the pickers hold.
            If Me.chkShowAllUnpostedTransactions.Checked Then
                dtpStartDate = CDate(New DateTime(1900, 1, 1).ToShortDateString)
                dtpEndDate = CDate(New DateTime(2100, 1, 1).ToShortDateString)
            Else
                ' The round trip through ToShortDateString drops the time of day, and the end date
                ' is moved one day later. For example, a pick of 3/1 to 3/31 is sent as 3/1 00:00
                ' to 4/1 00:00, so times during 3/31 come before the end value.
                dtpStartDate = CDate(Me.dteTranStartDate.Value.ToShortDateString)
                dtpEndDate = CDate(Me.dteTranEndDate.Value.AddDays(1).ToShortDateString)
            End If
            Dim startDate As New SqlParameter("@StartDate", dtpStartDate)
            Dim endDate As New SqlParameter("@EndDate", dtpEndDate)
            ' The procedure is always asked for unposted rows, with cash-basis invoice line items
            ' excluded. Only the dates, the package and the transaction type change.
            Dim posted As New SqlParameter("@Posted", False)
            Dim excludeCashBasisrevenue As New SqlParameter("@ExcludeCashBasisInvoiceLineItems", True)
            Dim acctPackID As New SqlParameter("@AccountingPackageID", CInt(CType(Me.ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")))

            ' The type is sent as the drop-down's display text, so the first entry set in GetSetUp
            ' is passed as written.
            Dim paramTranType As New SqlParameter("@TranType", ddTranType.Text)
            Dim ALparams As New ArrayList

            ALparams.Add(startDate)
            ALparams.Add(endDate)
            ALparams.Add(posted)
            ALparams.Add(excludeCashBasisrevenue)
            ALparams.Add(acctPackID)
            ALparams.Add(paramTranType)

            Dim dta As IG_Data = New IG_Data


            ' A timeout of 0 is requested before the fill. For ADO.NET commands this means no time
            ' limit on a long query.
            dta.SetCommandTimeout(0)
            dta.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.StoredProcedure, ALparams).Fill(DsTransactions1.Tables(0))
            dta.Dispose()

            ' The editors must be in place on the row template before FormatGrid and the
            ' rebinding, so that the new data rows get the account combo boxes and change
            ' handlers.
            Me.GetTransactionGridCellEditors()
            Me.FormatGrid()
            Me.dgTransactions.DataSource = Me.DsTransactions1
            ' A fresh load counts as not yet posted, so the report button is relabeled as the
            ' pre-posting report.
            Me.mbol_TransactionsPosted = False
            Me.cmdReport.Text = "View Pre-Posting Report"

            Dim batch As New IG_Batch
            ' The batch number shown is requested for the current calendar year.
            Me.txtBatch.Text = batch.GetBatchNumber(DateTime.Today.Year)
            batch = Nothing

            ' The check is gated by the flag set in frm_Load. When it is skipped, the buttons stay
            ' as they were, which is disabled after GetSetUp or a refresh.
            If mbol_NeedsBlankCheck Then
                CheckForBlankAccounts()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed if it was left open, whether the load worked or
            ' failed.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub CheckForBlankAccounts()
        ' Enables Report and Post only when the table has rows and HasBlankAccountNumbers is
        ' False. If the table is empty, both are disabled without a message. If blanks exist, both
        ' are disabled and a warning is shown.
        Try

            'THe user was confused as to why certain transactions were not displaying in the Transactions grid.  These transactions
            'happended to be cash basis which had a blank account number -- which is what was causing the transaction not to post.
            'In effort to avoid confusion, I'm calling this method and will disable the reporting and posting buttons if we detect cash basis
            'transactions with blank account numbers.

            'Prior to September 2008, thanks to Touchnet, some clients had not set account numbers on their cash-basis revenue items.  In Spetember
            'of 2008, the cash-basis transaction calculations were enhanced, such that the debit account is set to the account from the payment type
            'adjusted on the invoice payment record, the credit account is set to the account from the "original" revenue item (invoice line item) and the amount
            '(not including taxes) is set to the amount invoiced.

            'Therefore, revenue items with blank accounts MUST be fixed prior to updating this page, since we can no longer assume that by flaging a revenue item
            'as cash basis, they do not need an account number set in order to credit that revenue item upon a payment.

            Dim bolHasBlankAccountNumbers As Boolean = HasBlankAccountNumbers()

            If Me.DsTransactions1.Tables(0).Rows.Count > 0 And bolHasBlankAccountNumbers = False Then
                Me.cmdReport.Enabled = True
                Me.cmdPost.Enabled = True
            Else
                Me.cmdReport.Enabled = False
                Me.cmdPost.Enabled = False
                ' The warning appears only for blank accounts, not for an empty result. The user
                ' must fix the account and refresh, or edit or delete rows, before the buttons
                ' come back.
                If bolHasBlankAccountNumbers Then
                    Dim strMSG As String = "At least one of the transactions you are trying to post has a blank debit or credit account.  All revenue items, payment types, and adjustment types must have valid account numbers associated with them.  Prior to September 2008, some clients had not set account numbers on cash-basis revenue items.  With the 2008 enhancements, revenue items flagged as cash basis now use the DEBIT ACCOUNT from the PAYMENT TYPE on the invoice payment record and the CREDIT ACCOUNT from the original REVENUE ITEM on the invoice line item record, but aren’t posted until the payment is received.  If you do not want this functionality to occur, please uncheck the cash-basis box on the associated revenue items and your transactions will post the same as they did prior to the enhancements.  If you have any questions, please contact support@vendor.example."
                    MessageBox.Show(strMSG, "Account Numbers Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.cmdReport.Enabled = False
                    Me.cmdPost.Enabled = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Populate the account columns
    Private Sub GetTransactionGridCellEditors()

        ' Sets the Debit and Credit account cells on the grid's row template to editable combo
        ' boxes listing the accounts for the selected package. Each value change in those cells
        ' goes to dgTransaction_AccountLeave.
        Try

            '_________________________________________________________________
            ' Initialize combo Editor.                        
            ' First remove any existing Cell Editors.  This is NOT done
            ' automatically if a user has NO accounts, and then creates one.
            '_________________________________________________________________

            Me.dgTransactions.DataRowTemplate.Cells("DebitAccount").CellEditorManager = Nothing
            Me.dgTransactions.DataRowTemplate.Cells("CreditAccount").CellEditorManager = Nothing

            'Add Combo Editor to Grid.
            Dim comboBoxEditor As New Xceed.Grid.Editors.ComboBoxEditor
            Dim ccbEditor2 As New Xceed.Grid.Editors.ComboBoxEditor

            '_________________________________________________________________
            ' Add data to combo Editor data source and value field                       
            ' Create new dataTable in Accounts object
            '_________________________________________________________________

            Dim ia As IG_Accounts = New IG_Accounts

            ' The account list follows the selected package, so changing the package and
            ' refreshing changes which accounts can be picked.
            Dim intAccountingPackageID As Integer = CInt(CType(Me.ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))

            'Geta copy of the accounts DataTable
            Dim dtAccounts As DataTable = ia.GetAccounts(True, False, intAccountingPackageID, False).Copy
            Dim dtAccounts2 As DataTable = ia.GetAccounts(True, False, intAccountingPackageID, False).Copy

            ' The combo stores AccountNum as the cell value, and dgTransaction_AccountLeave later
            ' looks up the description from that value.
            comboBoxEditor.DataSource = dtAccounts
            comboBoxEditor.ValueMember = "AccountNum"

            ccbEditor2.DataSource = dtAccounts2
            ccbEditor2.ValueMember = "AccountNum"

            '_________________________________________________________________
            'Set editors as Read-Write
            '_________________________________________________________________

            Me.dgTransactions.DataRowTemplate.Cells("DebitAccount").ReadOnly = False
            Me.dgTransactions.DataRowTemplate.Cells("CreditAccount").ReadOnly = False

            ' The account cells are given the Info background to show they are the editable ones.
            Me.dgTransactions.DataRowTemplate.Cells("DebitAccount").BackColor = SystemColors.Info
            Me.dgTransactions.DataRowTemplate.Cells("CreditAccount").BackColor = SystemColors.Info

            '_________________________________________________________________
            ' Set CellEditorManager for each cell in grid
            '_________________________________________________________________
            Me.dgTransactions.DataRowTemplate.Cells("DebitAccount").CellEditorManager = comboBoxEditor
            ' Both account columns share comboBoxEditor, so ccbEditor2 and its table are built but
            ' never attached to a cell.
            Me.dgTransactions.DataRowTemplate.Cells("CreditAccount").CellEditorManager = comboBoxEditor


            ' These handlers are added every time the method runs, that is on every
            ' GetTransactions call.
            AddHandler Me.dgTransactions.DataRowTemplate.Cells("DebitAccount").ValueChanged, AddressOf Me.dgTransaction_AccountLeave
            AddHandler Me.dgTransactions.DataRowTemplate.Cells("CreditAccount").ValueChanged, AddressOf Me.dgTransaction_AccountLeave

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Runs after a Debit or Credit account cell changes. It writes the matching description into
    ''' the same row's Descr column, then rebuilds the journal grid so the edited account moves to
    ''' its new journal line.
    ''' </summary>
    Private Sub dgTransaction_AccountLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ia As IG_Accounts = New IG_Accounts

            Dim dgCCell As Xceed.Grid.DataCell = CType(sender, Xceed.Grid.DataCell)
            Dim ele As String = dgCCell.Value.ToString
            Dim strFieldName As String = dgCCell.FieldName

            ' The field name picks which description column to update. A cell from any other field
            ' only triggers the FormatGrid rebuild.
            Select Case strFieldName
                Case "DebitAccount"

                    ' The description is set inside BeginEdit and EndEdit, so it is committed to
                    ' the row before FormatGrid reads the dataset.
                    dgCCell.ParentRow.BeginEdit()
                    dgCCell.ParentRow.Cells("DebitAccountDescr").Value = ia.GetAccountDescription(ele)
                    dgCCell.ParentRow.EndEdit()

                Case "CreditAccount"

                    dgCCell.ParentRow.BeginEdit()
                    dgCCell.ParentRow.Cells("CreditAccountDescr").Value = ia.GetAccountDescription(ele)
                    dgCCell.ParentRow.EndEdit()

            End Select

            FormatGrid()

        Catch ex As Exception

            ' Errors are not rethrown here, unlike the other methods. The details (time, user,
            ' database, stack, message, any inner exception and form name) are saved through
            ' IG_Error, then the message is shown and the handler returns normally.
            Dim dbErr As IG_Error = New IG_Error

            dbErr.ErrorDate = Date.Now.ToString
            dbErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dbErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dbErr.StackTrace = ex.StackTrace
            dbErr.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                dbErr.InnerException = ex.InnerException.ToString
            End If

            dbErr.FormName = Me.Name

            dbErr.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


        ' The cursor reset sits after the Try block, so it runs on both the success and the error
        ' path.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds dgJournalEntries and the three totals from DsTransactions1. First it makes every
    ''' negative amount positive by swapping its debit and credit sides. Then it lists the distinct
    ''' accounts and apply dates, and adds one journal row for each account and date pair that has
    ''' activity.
    ''' </summary>
    Private Sub FormatGrid()

        Try

            ' Pending grid edits are committed first, so the dataset loops below see the values
            ' the user last entered.
            Dim row As Xceed.Grid.DataRow
            For Each row In Me.dgTransactions.DataRows
                row.EndEdit()
            Next


            Me.dgJournalEntries.DataRows.Clear()

            ' Lets the cleared journal grid repaint before the longer loops that follow.
            Application.DoEvents()

            'Reverse transactions with negative amounts
            For Each drTransaction As DataRow In Me.DsTransactions1.Tables(0).Rows
                If drTransaction.RowState <> DataRowState.Deleted Then
                    ' A negative amount is flipped in place. For example, -25 with Debit A and
                    ' Credit B becomes 25 with Debit B and Credit A, and the descriptions swap
                    ' too. All amounts are non-negative after this.
                    If CDbl(drTransaction("TranAmount")) < 0 Then
                        Dim amt As Double = CDbl(drTransaction("TranAmount")) * -1
                        Dim strDebit As String = drTransaction("DebitAccount").ToString
                        Dim strCredit As String = drTransaction("CreditAccount").ToString
                        Dim strDebitDescr As String = drTransaction("DebitAccountDescr").ToString
                        Dim strCreditDescr As String = drTransaction("CreditAccountDescr").ToString
                        'Retail Sale - Returns of goods need reversed
                        drTransaction.BeginEdit()
                        drTransaction("TranAmount") = amt
                        drTransaction("DebitAccount") = strCredit
                        drTransaction("CreditAccount") = strDebit
                        drTransaction("DebitAccountDescr") = strCreditDescr
                        drTransaction("CreditAccountDescr") = strDebitDescr
                        drTransaction.EndEdit()
                    End If
                End If

            Next

            Dim dblDebitSum As Double = 0
            Dim dblCreditSum As Double = 0
            Dim dblTotalTransactions As Double = 0

            'We're going to put each account in an array list, sort them, and then loop around calculating the running balance as we go for each aplly date
            Dim alAccounts As New ArrayList
            Dim alApplyDates As New ArrayList
            For Each drTransaction As DataRow In Me.DsTransactions1.Tables(0).Rows
                If drTransaction.RowState = DataRowState.Deleted Then
                    Continue For
                End If

                ' Each live row is added once to the transaction total. Because each row's debit
                ' account and apply date are both in the lists, its amount also lands exactly once
                ' in dblDebitSum and once in dblCreditSum. So all three totals are equal.
                dblTotalTransactions += CDbl(drTransaction("TranAmount"))

                'Add Debit account to arraylist
                If alAccounts.IndexOf(drTransaction("DebitAccount").ToString.Trim.ToUpper) >= 0 Then

                Else
                    ' Accounts are keyed by trimmed upper-case text, so "abc " and "ABC" share one
                    ' journal line. A blank account becomes "" and gets its own line.
                    alAccounts.Add(drTransaction("DebitAccount").ToString.Trim.ToUpper)
                End If

                'Add Credit account to arraylist
                If alAccounts.IndexOf(drTransaction("CreditAccount").ToString.Trim.ToUpper) >= 0 Then

                Else
                    alAccounts.Add(drTransaction("CreditAccount").ToString.Trim.ToUpper)
                End If

                'Add Apply Date to arraylist
                If alApplyDates.IndexOf(CDate(CDate(drTransaction("ApplyDate")).ToShortDateString)) >= 0 Then

                Else
                    ' Apply dates are cut to the date part, so transactions at different times on
                    ' the same day go to one journal line per account.
                    alApplyDates.Add(CDate(CDate(drTransaction("ApplyDate")).ToShortDateString))
                End If
            Next

            'Sort the accounts and apply dates
            alAccounts.Sort()
            ' Sorting gives the journal grid account order first, then date order within each
            ' account.
            alApplyDates.Sort()

            Dim dblRunningDebitBalance As Double = 0
            Dim dblRunningCreditBalance As Double = 0
            'For each account and apply date, calculate the rolling balances
            For Each strAccount As String In alAccounts
                Dim strAccountDesc As String
                ' For each account and date, every matching transaction adds its amount to the
                ' debit side if the account is its debit account, and to the credit side if it is
                ' its credit account. Example: on one date, 100 Dr CASH Cr REV and 40 Dr CASH Cr
                ' FEE give CASH 140/0, FEE 0/40 and REV 0/100.
                For Each dtApplyDate As DateTime In alApplyDates
                    For Each drTransaction As DataRow In Me.DsTransactions1.Tables(0).Rows
                        If drTransaction.RowState = DataRowState.Deleted Then
                            Continue For
                        End If


                        If dtApplyDate = CDate(CDate(drTransaction("ApplyDate")).ToShortDateString) Then
                            If strAccount.Trim.ToUpper = drTransaction("DebitAccount").ToString.Trim.ToUpper Then
                                dblRunningDebitBalance += CDbl(drTransaction("TranAmount"))
                                dblDebitSum += CDbl(drTransaction("TranAmount"))
                                strAccountDesc = drTransaction("DebitAccountDescr").ToString
                            End If


                            ' This is a separate If, not an ElseIf, so a row whose debit and
                            ' credit accounts are the same adds to both sides. The description
                            ' then ends up as the credit description.
                            If strAccount.Trim.ToUpper = drTransaction("CreditAccount").ToString.Trim.ToUpper Then
                                dblRunningCreditBalance += CDbl(drTransaction("TranAmount"))
                                dblCreditSum += CDbl(drTransaction("TranAmount"))
                                strAccountDesc = drTransaction("CreditAccountDescr").ToString
                            End If
                        End If

                    Next

                    ' Pairs with no activity on both sides add no row. A nonzero balance means at
                    ' least one row matched, so strAccountDesc has been set for this pair.
                    If dblRunningDebitBalance = 0 And dblRunningCreditBalance = 0 Then
                        'do nothing
                    Else
                        Dim newRow As Xceed.Grid.DataRow = Me.dgJournalEntries.DataRows.AddNew()
                        newRow.Cells("Account").Value = strAccount
                        newRow.Cells("AccountCodeDescr").Value = strAccountDesc
                        newRow.Cells("ApplyDate").Value = dtApplyDate
                        newRow.Cells("Debit").Value = dblRunningDebitBalance
                        newRow.Cells("Credit").Value = dblRunningCreditBalance
                        newRow.EndEdit()
                    End If


                    ' The running balances are cleared after each date, so each journal row holds
                    ' a single account and day only.
                    dblRunningDebitBalance = 0
                    dblRunningCreditBalance = 0
                Next
            Next

            Me.txtTotalTransactions.Text = Format(dblTotalTransactions, "0.00")
            Me.txtTotalDebits.Text = Format(dblDebitSum, "0.00")
            Me.txtTotalCredits.Text = Format(dblCreditSum, "0.00")

        Catch ex As Exception
            ' Any failure is rethrown as a new Exception whose message is the full text of the
            ' innermost exception.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try


    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor

        'Since we're getting the transactions again, we should always disable the reporting button.
        'Any newly displayed transactions should temporarily disable the reporting button
        'until they check for blank account numbers.
        Me.cmdReport.Enabled = False
        ' The buttons are disabled before reloading, and DoEvents repaints that disabled state
        ' before the possibly long query in GetTransactions.
        Me.cmdPost.Enabled = False

        Application.DoEvents()

        GetTransactions()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports the journal-entry summary grid. cmdExcelExport2 below exports the transaction grid.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim iex As IG_ExcelExport = New IG_ExcelExport

        iex.CreateExcelFileFromXceedGrid(Me.dgJournalEntries)

        iex = Nothing
    End Sub

    Private Sub cmdExcelExport2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExport2.Click
        Dim iex As IG_ExcelExport = New IG_ExcelExport

        iex.CreateExcelFileFromXceedGrid(Me.dgTransactions)

        iex = Nothing
    End Sub
    ''' <summary>
    ''' Deletes every selected transaction row from the grid. For each one it first lowers the
    ''' displayed totals and the matching journal rows' debit or credit by its amount, then removes
    ''' empty journal rows. At the end the journal grid is rebuilt and the blank-account check runs
    ''' again.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' delete transactions
        Dim i As Integer = 0
        Do While i <= Me.dgTransactions.DataRows.Count - 1
            Dim drTransaction As Xceed.Grid.DataRow = Me.dgTransactions.DataRows.Item(i)
            ' The row's pending edit is committed before its selection and values are read.
            Me.dgTransactions.DataRows.Item(i).EndEdit()
            If drTransaction.IsSelected Then
                'Reduce the amounts in the txtTotalTransactions, remove row from dgTransactions,
                'loop through debits and credits in JE grid and reduce credits and debits by the same amount

                Me.txtTotalTransactions.Text = Format(CDbl(Me.txtTotalTransactions.Text) - CDbl(drTransaction.Cells("TranAmount").Value), "0.00")

                ' A journal row matches on the same trimmed upper-case account and the same
                ' calendar date, checked once for the debit side and once for the credit side.
                For Each drJE As Xceed.Grid.DataRow In Me.dgJournalEntries.DataRows
                    'Debits
                    If drJE.Cells("Account").Value.ToString.Trim.ToUpper = drTransaction.Cells("DebitAccount").Value.ToString.Trim.ToUpper And CDate(CDate(drJE.Cells("ApplyDate").Value).ToShortDateString) = CDate(CDate(drTransaction.Cells("ApplyDate").Value).ToShortDateString) Then
                        drJE.BeginEdit()
                        drJE.Cells("Debit").Value = CDbl(drJE.Cells("Debit").Value) - CDbl(drTransaction.Cells("TranAmount").Value)
                        Me.txtTotalDebits.Text = Format(CDbl(Me.txtTotalDebits.Text) - CDbl(drTransaction.Cells("TranAmount").Value), "0.00")
                        drJE.EndEdit()
                    End If

                    'Credits
                    If drJE.Cells("Account").Value.ToString.Trim.ToUpper = drTransaction.Cells("CreditAccount").Value.ToString.Trim.ToUpper And CDate(CDate(drJE.Cells("ApplyDate").Value).ToShortDateString) = CDate(CDate(drTransaction.Cells("ApplyDate").Value).ToShortDateString) Then
                        drJE.BeginEdit()
                        drJE.Cells("Credit").Value = CDbl(drJE.Cells("Credit").Value) - CDbl(drTransaction.Cells("TranAmount").Value)
                        Me.txtTotalCredits.Text = Format(CDbl(Me.txtTotalCredits.Text) - CDbl(drTransaction.Cells("TranAmount").Value), "0.00")
                        drJE.EndEdit()
                    End If
                Next

                drTransaction.BeginEdit()
                ' Removing a row shifts the positions of the rows after it, so the scan goes back
                ' to index 0 instead of stepping on. It ends when a full pass finds nothing
                ' selected.
                drTransaction.Remove()
                drTransaction.EndEdit()
                RemoveZeroRowsFromJEGrid()
                i = 0   'reset to first row and check again from beginning
            Else
                'increment i
                i += 1
            End If
        Loop
        ' FormatGrid rebuilds the journal grid and totals from the dataset, replacing the
        ' step-by-step subtractions above. CheckForBlankAccounts then enables the buttons again if
        ' the remaining rows are all valid, or disables them if none remain.
        FormatGrid()
        CheckForBlankAccounts()
    End Sub

    ''' <summary>
    ''' Deletes journal rows whose debit and credit both round to zero at two decimals. For example,
    ''' a debit of 0.004 with a credit of 0 is removed.
    ''' </summary>
    Private Sub RemoveZeroRowsFromJEGrid()

        Try

            'remove the rows that have no amount -- debit and credit-wise

            Dim alApplyDates As New ArrayList

            Dim bolFirstTime As Boolean = True

            Dim drJournalEntry As Xceed.Grid.DataRow
            Dim i As Integer = 0
            ' After each removal the scan restarts from row 0, because the remaining rows have
            ' moved to new positions. It ends after a pass with no removal.
            Do While i <= Me.dgJournalEntries.DataRows.Count - 1
                drJournalEntry = Me.dgJournalEntries.DataRows.Item(i)

                'Remove row when both debit and credit are zero
                If Math.Round(CDbl(drJournalEntry.Cells("Debit").Value), 2) = 0 And Math.Round(CDbl(drJournalEntry.Cells("Credit").Value), 2) = 0 Then

                    drJournalEntry.BeginEdit()
                    drJournalEntry.Remove()
                    drJournalEntry.EndEdit()
                    i = 0   'reset to first row and check again from beginning
                Else
                    'increment i
                    i += 1
                End If
            Loop

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation and posts only if the user answers Yes. When journal-entry creation is
    ''' checked, package types 1, 2 and 3 each add a target-specific phrase to the question, and any
    ''' other type adds nothing.
    ''' </summary>
    Private Sub cmdPost_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPost.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ia As IG_AccountingPackages = New IG_AccountingPackages

            Dim strMSG As String = "Are you sure you want to post these transactions"
            If Me.chkCreateJE.Checked Then
                ' The selected row is read again from the drop-down, and its PackageType is
                ' fetched from the accounting-package data row for that ID.
                Dim accountingPackageID As Integer = CInt(CType(Me.ddAccountingPackage.SelectedItem, DataRowView)("AccountingpackageID"))
                Dim drAcctPackage As dsAccountingPackages.AccountingPackagesRow = ia.GetAccountingPackageDataRow(accountingPackageID)
                If drAcctPackage.PackageType = 2 Then ' GP
                    strMSG = strMSG + " and create Journal Entries in Microsoft Dynamics GP"
                ElseIf drAcctPackage.PackageType = 3 Then 'Intacct
                    strMSG = strMSG + " and create Journal Entries in Intacct"
                ElseIf drAcctPackage.PackageType = 1 Then 'QBPoint
                    strMSG = strMSG + " and create Journal Entries in QuickBooks"
                End If
            End If

            strMSG = strMSG + "?"

            Dim result As DialogResult = MessageBox.Show(strMSG, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If result = DialogResult.Yes Then
                ' The posting itself and any export to the accounting package are done by
                ' PostTransactionsAndExportToAccountingSoftware.
                PostTransactionsAndExportToAccountingSoftware()
            End If


        Catch ex As Exception
            Throw ex
        End Try

        ' An exception is rethrown from the Catch block, so this reset runs only when no exception
        ' occurred.
        Me.Cursor = Cursors.Default
    End Sub


#End Region

End Class
