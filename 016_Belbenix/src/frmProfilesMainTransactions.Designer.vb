Partial Class frmProfilesMainTransactions
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainTransactions))
        Dim ChartArea4 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend4 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series4 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim ChartArea5 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend5 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series5 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim ChartArea6 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend6 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series6 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Total Outstanding Invoices", ""}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "Total Unapplied Payments"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"          Net Account Balance:", ""}, -1, System.Drawing.Color.Empty, System.Drawing.SystemColors.Info, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", ""}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "Total Payments Past 12 Months"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "          Dues Payments:"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "          Non-Dues Payments:"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "Total Payments Since"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "Average Annual Payment"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "Avg Days Until Payment Receipt"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdExecuteAction = New System.Windows.Forms.Button()
        Me.ddAction = New System.Windows.Forms.ComboBox()
        Me.dgTransactions = New Xceed.Grid.GridControl()
        Me.TransactionMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuTranNEW = New System.Windows.Forms.MenuItem()
        Me.mnuTranNewNewInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranNewNewInvoicePayment = New System.Windows.Forms.MenuItem()
        Me.mnuTranNewNewUnappliedPayment = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.mnuTranInvoiceLineItem = New System.Windows.Forms.MenuItem()
        Me.mnuTranILIViewInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranILPrintInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranILPrintInvoicePM = New System.Windows.Forms.MenuItem()
        Me.mnuTranILINewILI = New System.Windows.Forms.MenuItem()
        Me.mnuTranILINewIP = New System.Windows.Forms.MenuItem()
        Me.mnuTranILIDILI = New System.Windows.Forms.MenuItem()
        Me.mnuTranILIAILI = New System.Windows.Forms.MenuItem()
        Me.mnuTranInvoicePayment = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPViewInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPPrintInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPViewReceipt = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPPrintInvoicePM = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPDIP = New System.Windows.Forms.MenuItem()
        Me.mnuTranIPAIP = New System.Windows.Forms.MenuItem()
        Me.mnuTranADJUSTMENT = New System.Windows.Forms.MenuItem()
        Me.mnuTranAdjDAdj = New System.Windows.Forms.MenuItem()
        Me.mnuTranAdjViewInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranAdjPrintInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuTranAdjPrintInvoicePM = New System.Windows.Forms.MenuItem()
        Me.mnuTranUNAPPLIEDPAYMENT = New System.Windows.Forms.MenuItem()
        Me.mnuTranUPDUP = New System.Windows.Forms.MenuItem()
        Me.mnuTranUPAUP = New System.Windows.Forms.MenuItem()
        Me.mnuTranRefundCreditCard = New System.Windows.Forms.MenuItem()
        Me.mnuTranUPApplyPaymentToInvoice = New System.Windows.Forms.MenuItem()
        Me.mnuSendReceipt = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.mnuTranViewStatement = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.mnuTranTransactionData = New System.Windows.Forms.MenuItem()
        Me.mnuTranGetOpenInvoices = New System.Windows.Forms.MenuItem()
        Me.mnuTranOpenInvoicesWebPage = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.DsTransactions1 = New dsTransactions()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dteTranStartDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdExcelTransactions = New System.Windows.Forms.Button()
        Me.dteTranEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdRefreshTransactions = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lnkCurrent = New System.Windows.Forms.LinkLabel()
        Me.txtAccountBalance = New System.Windows.Forms.TextBox()
        Me.txtTotalUnappliedPayments = New System.Windows.Forms.TextBox()
        Me.txtAgeCurrent = New System.Windows.Forms.TextBox()
        Me.lnk30Days = New System.Windows.Forms.LinkLabel()
        Me.txtAge30 = New System.Windows.Forms.TextBox()
        Me.lnk60Days = New System.Windows.Forms.LinkLabel()
        Me.txtAgeTotalOutstandingBal = New System.Windows.Forms.TextBox()
        Me.lnkTotalOutstandingBalance = New System.Windows.Forms.LinkLabel()
        Me.txtAge60 = New System.Windows.Forms.TextBox()
        Me.lnk120Days = New System.Windows.Forms.LinkLabel()
        Me.txtAge120 = New System.Windows.Forms.TextBox()
        Me.lnk90Days = New System.Windows.Forms.LinkLabel()
        Me.txtAge90 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Chart1 = New Dundas.Charting.WinControl.Chart()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTotalDuesVsNonDues = New System.Windows.Forms.Label()
        Me.Chart2 = New Dundas.Charting.WinControl.Chart()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Chart3 = New Dundas.Charting.WinControl.Chart()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.lstvTranSummary = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTranType = New Xceed.Grid.DataBoundColumn()
        Me.colTranID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colDateDue = New Xceed.Grid.DataBoundColumn()
        Me.colTranAmount = New Xceed.Grid.DataBoundColumn()
        Me.colTranCode = New Xceed.Grid.DataBoundColumn()
        Me.colCheckNum = New Xceed.Grid.DataBoundColumn()
        Me.colRefno = New Xceed.Grid.DataBoundColumn()
        Me.colAccountNum = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccount = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccount = New Xceed.Grid.DataBoundColumn()
        Me.colDebitAccountDescr = New Xceed.Grid.DataBoundColumn()
        Me.colCreditAccountDescr = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colPosted = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceAmt = New Xceed.Grid.DataBoundColumn()
        Me.colInvoicePaidAmount = New Xceed.Grid.DataBoundColumn()
        Me.colSalesPerson = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustedLineItemAmount = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustedLineItemPaymentAmount = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustedLineItemAmountDue = New Xceed.Grid.DataBoundColumn()
        Me.colAccountingPackageID = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1TranType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TranID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TranAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TranCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CheckNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Refno = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AccountNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DebitAccountDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CreditAccountDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_StartPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_EndPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceAmt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoicePaidAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalesPerson = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommissionPercent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommissionAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustedLineItemAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustedLineItemPaymentAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AdjustedLineItemAmountDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AccountingPackageID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TranType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TranID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TranAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TranCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CheckNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Refno = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AccountNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DebitAccountDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CreditAccountDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceAmt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoicePaidAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalesPerson = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommissionPercent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommissionAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustedLineItemAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustedLineItemPaymentAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AdjustedLineItemAmountDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AccountingPackageID = New Xceed.Grid.ColumnManagerCell()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.daTransactions = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daAllOpenTransactions = New System.Data.SqlClient.SqlDataAdapter()
        Me.lnkNewInvoice = New System.Windows.Forms.LinkLabel()
        Me.lnkNewPayment = New System.Windows.Forms.LinkLabel()
        Me.lnkManageTransactions = New System.Windows.Forms.LinkLabel()
        Me.TabControl4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTransactions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage7)
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Location = New System.Drawing.Point(2, 19)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(743, 522)
        Me.TabControl4.TabIndex = 50
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label1)
        Me.TabPage7.Controls.Add(Me.cmdExecuteAction)
        Me.TabPage7.Controls.Add(Me.ddAction)
        Me.TabPage7.Controls.Add(Me.dgTransactions)
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.dteTranStartDate)
        Me.TabPage7.Controls.Add(Me.cmdExcelTransactions)
        Me.TabPage7.Controls.Add(Me.dteTranEndDate)
        Me.TabPage7.Controls.Add(Me.cmdRefreshTransactions)
        Me.TabPage7.Controls.Add(Me.GroupBox2)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(735, 496)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Detail"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(326, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 15)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Transaction Actions"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdExecuteAction
        '
        Me.cmdExecuteAction.Location = New System.Drawing.Point(522, 18)
        Me.cmdExecuteAction.Name = "cmdExecuteAction"
        Me.cmdExecuteAction.Size = New System.Drawing.Size(38, 25)
        Me.cmdExecuteAction.TabIndex = 52
        Me.cmdExecuteAction.Text = "Go"
        Me.cmdExecuteAction.UseVisualStyleBackColor = True
        '
        'ddAction
        '
        Me.ddAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAction.FormattingEnabled = True
        Me.ddAction.Location = New System.Drawing.Point(329, 20)
        Me.ddAction.Name = "ddAction"
        Me.ddAction.Size = New System.Drawing.Size(187, 21)
        Me.ddAction.TabIndex = 51
        '
        'dgTransactions
        '
        Me.dgTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTransactions.Columns.Add(Me.colTranType)
        Me.dgTransactions.Columns.Add(Me.colTranID)
        Me.dgTransactions.Columns.Add(Me.colProfileID)
        Me.dgTransactions.Columns.Add(Me.colReportName)
        Me.dgTransactions.Columns.Add(Me.colInvoiceNum)
        Me.dgTransactions.Columns.Add(Me.colApplyDate)
        Me.dgTransactions.Columns.Add(Me.colDateDue)
        Me.dgTransactions.Columns.Add(Me.colTranAmount)
        Me.dgTransactions.Columns.Add(Me.colTranCode)
        Me.dgTransactions.Columns.Add(Me.colCheckNum)
        Me.dgTransactions.Columns.Add(Me.colRefno)
        Me.dgTransactions.Columns.Add(Me.colAccountNum)
        Me.dgTransactions.Columns.Add(Me.colDebitAccount)
        Me.dgTransactions.Columns.Add(Me.colCreditAccount)
        Me.dgTransactions.Columns.Add(Me.colDebitAccountDescr)
        Me.dgTransactions.Columns.Add(Me.colCreditAccountDescr)
        Me.dgTransactions.Columns.Add(Me.colDescr)
        Me.dgTransactions.Columns.Add(Me.colPosted)
        Me.dgTransactions.Columns.Add(Me.colDatePosted)
        Me.dgTransactions.Columns.Add(Me.colChangedBy)
        Me.dgTransactions.Columns.Add(Me.colBatch_Creation)
        Me.dgTransactions.Columns.Add(Me.colBatch_Posting)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgTransactions.Columns.Add(Me.colInvoiceAmt)
        Me.dgTransactions.Columns.Add(Me.colInvoicePaidAmount)
        Me.dgTransactions.Columns.Add(Me.colSalesPerson)
        Me.dgTransactions.Columns.Add(Me.colCommissionPercent)
        Me.dgTransactions.Columns.Add(Me.colCommissionAmount)
        Me.dgTransactions.Columns.Add(Me.colPaymentHeaderID)
        Me.dgTransactions.Columns.Add(Me.colNotes)
        Me.dgTransactions.Columns.Add(Me.colDateCreated)
        Me.dgTransactions.Columns.Add(Me.colDateChanged)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemAmount)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemPaymentAmount)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemAmountDue)
        Me.dgTransactions.Columns.Add(Me.colAccountingPackageID)
        Me.dgTransactions.ContextMenu = Me.TransactionMenu1
        Me.dgTransactions.DataMember = "WC_GetTransactionsPosted"
        Me.dgTransactions.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTransactions.DataSource = Me.DsTransactions1
        Me.dgTransactions.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTransactions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTransactions.Location = New System.Drawing.Point(10, 48)
        Me.dgTransactions.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgTransactions.Name = "dgTransactions"
        Me.dgTransactions.ReadOnly = True
        Me.dgTransactions.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgTransactions.Size = New System.Drawing.Size(716, 329)
        Me.dgTransactions.TabIndex = 50
        Me.dgTransactions.Trimming = System.Drawing.StringTrimming.None
        '
        'TransactionMenu1
        '
        Me.TransactionMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranNEW, Me.MenuItem10, Me.mnuTranInvoiceLineItem, Me.mnuTranInvoicePayment, Me.mnuTranADJUSTMENT, Me.mnuTranUNAPPLIEDPAYMENT, Me.mnuTranRefundCreditCard, Me.mnuTranUPApplyPaymentToInvoice, Me.MenuItem11, Me.mnuTranViewStatement, Me.mnuSendReceipt, Me.MenuItem15, Me.mnuTranTransactionData})
        '
        'mnuTranNEW
        '
        Me.mnuTranNEW.Index = 0
        Me.mnuTranNEW.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranNewNewInvoice, Me.mnuTranNewNewInvoicePayment, Me.mnuTranNewNewUnappliedPayment})
        Me.mnuTranNEW.Text = "New"
        '
        'mnuTranNewNewInvoice
        '
        Me.mnuTranNewNewInvoice.Index = 0
        Me.mnuTranNewNewInvoice.Text = "New Invoice"
        '
        'mnuTranNewNewInvoicePayment
        '
        Me.mnuTranNewNewInvoicePayment.Index = 1
        Me.mnuTranNewNewInvoicePayment.Text = "New Invoice Payment"
        '
        'mnuTranNewNewUnappliedPayment
        '
        Me.mnuTranNewNewUnappliedPayment.Index = 2
        Me.mnuTranNewNewUnappliedPayment.Text = "New Unapplied Payment"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'mnuTranInvoiceLineItem
        '
        Me.mnuTranInvoiceLineItem.Index = 2
        Me.mnuTranInvoiceLineItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranILIViewInvoice, Me.mnuTranILPrintInvoice, Me.mnuTranILPrintInvoicePM, Me.mnuTranILINewILI, Me.mnuTranILINewIP, Me.mnuTranILIDILI, Me.mnuTranILIAILI})
        Me.mnuTranInvoiceLineItem.Text = "Invoice Line Item"
        '
        'mnuTranILIViewInvoice
        '
        Me.mnuTranILIViewInvoice.Index = 0
        Me.mnuTranILIViewInvoice.Text = "Edit Invoice"
        '
        'mnuTranILPrintInvoice
        '
        Me.mnuTranILPrintInvoice.Index = 1
        Me.mnuTranILPrintInvoice.Text = "View/Print Invoice"
        '
        'mnuTranILPrintInvoicePM
        '
        Me.mnuTranILPrintInvoicePM.Index = 1
        Me.mnuTranILPrintInvoicePM.Text = "Print/Send Invoice Via Preferred Method"
        '
        'mnuTranILINewILI
        '
        Me.mnuTranILINewILI.Index = 2
        Me.mnuTranILINewILI.Text = "New Invoice Line Item"
        '
        'mnuTranILINewIP
        '
        Me.mnuTranILINewIP.Index = 3
        Me.mnuTranILINewIP.Text = "Apply Payment"
        '
        'mnuTranILIDILI
        '
        Me.mnuTranILIDILI.Index = 4
        Me.mnuTranILIDILI.Text = "Delete Invoice Line Item"
        '
        'mnuTranILIAILI
        '
        Me.mnuTranILIAILI.Index = 5
        Me.mnuTranILIAILI.Text = "Adjust Invoice Line Item"
        '
        'mnuTranInvoicePayment
        '
        Me.mnuTranInvoicePayment.Index = 3
        Me.mnuTranInvoicePayment.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranIPViewInvoice, Me.mnuTranIPPrintInvoice, Me.mnuTranIPViewReceipt, Me.mnuTranIPDIP, Me.mnuTranIPAIP})
        Me.mnuTranInvoicePayment.Text = "Invoice Payment"
        '
        'mnuTranIPViewInvoice
        '
        Me.mnuTranIPViewInvoice.Index = 0
        Me.mnuTranIPViewInvoice.Text = "Edit Invoice"
        '
        'mnuTranIPPrintInvoice
        '
        Me.mnuTranIPPrintInvoice.Index = 1
        Me.mnuTranIPPrintInvoice.Text = "View/Print Invoice"
        '
        'mnuTranIPViewReceipt
        '
        Me.mnuTranIPViewReceipt.Index = 2
        Me.mnuTranIPViewReceipt.Text = "View Receipt"
        '
        'mnuTranIPPrintInvoicePM
        '
        Me.mnuTranIPPrintInvoicePM.Index = 2
        Me.mnuTranIPPrintInvoicePM.Text = "Print/Send Invoice Via Preferred Method"
        '
        'mnuTranIPDIP
        '
        Me.mnuTranIPDIP.Index = 3
        Me.mnuTranIPDIP.Text = "Delete Invoice Payment"
        '
        'mnuTranIPAIP
        '
        Me.mnuTranIPAIP.Index = 4
        Me.mnuTranIPAIP.Text = "Adjust Invoice Payment"
        '
        'mnuTranADJUSTMENT
        '
        Me.mnuTranADJUSTMENT.Index = 4
        Me.mnuTranADJUSTMENT.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranAdjDAdj, Me.mnuTranAdjViewInvoice, Me.mnuTranAdjPrintInvoice, Me.mnuTranAdjPrintInvoicePM})
        Me.mnuTranADJUSTMENT.Text = "Adjustment"
        '
        'mnuTranAdjDAdj
        '
        Me.mnuTranAdjDAdj.Index = 0
        Me.mnuTranAdjDAdj.Text = "Delete Adjustment"
        '
        'mnuTranAdjViewInvoice
        '
        Me.mnuTranAdjViewInvoice.Index = 1
        Me.mnuTranAdjViewInvoice.Text = "Edit Invoice"
        '
        'mnuTranAdjPrintInvoice
        '
        Me.mnuTranAdjPrintInvoice.Index = 2
        Me.mnuTranAdjPrintInvoice.Text = "View/Print Invoice"
        '
        'mnuTranAdjPrintInvoicePM
        '
        Me.mnuTranAdjPrintInvoicePM.Index = 2
        Me.mnuTranAdjPrintInvoicePM.Text = "View/Send Invoice Via Preferred Method"
        '
        'mnuTranUNAPPLIEDPAYMENT
        '
        Me.mnuTranUNAPPLIEDPAYMENT.Index = 5
        Me.mnuTranUNAPPLIEDPAYMENT.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranUPDUP, Me.mnuTranUPAUP})
        Me.mnuTranUNAPPLIEDPAYMENT.Text = "Unapplied Payment"
        '
        'mnuTranUPDUP
        '
        Me.mnuTranUPDUP.Index = 0
        Me.mnuTranUPDUP.Text = "Delete Unapplied Payment"
        '
        'mnuTranUPAUP
        '
        Me.mnuTranUPAUP.Index = 1
        Me.mnuTranUPAUP.Text = "Adjust Unapplied Payment"
        '
        'mnuTranRefundCreditCard
        '
        Me.mnuTranRefundCreditCard.Index = 6
        Me.mnuTranRefundCreditCard.Text = "Refund Credit Card"
        '
        'mnuTranUPApplyPaymentToInvoice
        '
        Me.mnuTranUPApplyPaymentToInvoice.Index = 7
        Me.mnuTranUPApplyPaymentToInvoice.Text = "Apply Payment To Invoice"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 8
        Me.MenuItem11.Text = "-"
        '
        'mnuTranViewStatement
        '
        Me.mnuTranViewStatement.Index = 9
        Me.mnuTranViewStatement.Text = "View Statement"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 10
        Me.MenuItem15.Text = "-"
        '
        'mnuTranTransactionData
        '
        Me.mnuTranTransactionData.Index = 11
        Me.mnuTranTransactionData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTranGetOpenInvoices, Me.mnuTranOpenInvoicesWebPage})
        Me.mnuTranTransactionData.Text = "Transaction Data"
        '
        'mnuSendReceipt
        '
        Me.mnuSendReceipt.Index = 12
        Me.mnuSendReceipt.Text = "Send Receipt"
        '
        'mnuTranGetOpenInvoices
        '
        Me.mnuTranGetOpenInvoices.Index = 0
        Me.mnuTranGetOpenInvoices.Text = "Get All Open Invoices"
        '
        'mnuTranOpenInvoicesWebPage
        '
        Me.mnuTranOpenInvoicesWebPage.Index = 1
        Me.mnuTranOpenInvoicesWebPage.Text = "View Open Invoices Web Page"
        '
        'DsTransactions1
        '
        Me.DsTransactions1.DataSetName = "dsTransactions"
        Me.DsTransactions1.EnforceConstraints = False
        Me.DsTransactions1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTransactions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(119, 23)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(28, 15)
        Me.Label46.TabIndex = 49
        Me.Label46.Text = "And"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 15)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Display Transactions Between"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dteTranStartDate
        '
        Me.dteTranStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTranStartDate.Location = New System.Drawing.Point(14, 21)
        Me.dteTranStartDate.Name = "dteTranStartDate"
        Me.dteTranStartDate.Size = New System.Drawing.Size(102, 20)
        Me.dteTranStartDate.TabIndex = 33
        '
        'cmdExcelTransactions
        '
        Me.cmdExcelTransactions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelTransactions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelTransactions.Image = CType(resources.GetObject("cmdExcelTransactions.Image"), System.Drawing.Image)
        Me.cmdExcelTransactions.Location = New System.Drawing.Point(701, 20)
        Me.cmdExcelTransactions.Name = "cmdExcelTransactions"
        Me.cmdExcelTransactions.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelTransactions.TabIndex = 47
        '
        'dteTranEndDate
        '
        Me.dteTranEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTranEndDate.Location = New System.Drawing.Point(153, 21)
        Me.dteTranEndDate.Name = "dteTranEndDate"
        Me.dteTranEndDate.Size = New System.Drawing.Size(103, 20)
        Me.dteTranEndDate.TabIndex = 34
        '
        'cmdRefreshTransactions
        '
        Me.cmdRefreshTransactions.AutoSize = True
        Me.cmdRefreshTransactions.Location = New System.Drawing.Point(262, 18)
        Me.cmdRefreshTransactions.Name = "cmdRefreshTransactions"
        Me.cmdRefreshTransactions.Size = New System.Drawing.Size(61, 25)
        Me.cmdRefreshTransactions.TabIndex = 35
        Me.cmdRefreshTransactions.Text = "Refresh"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 383)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(719, 112)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Aging Summary"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lnkCurrent, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAccountBalance, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTotalUnappliedPayments, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAgeCurrent, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lnk30Days, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAge30, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lnk60Days, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAgeTotalOutstandingBal, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lnkTotalOutstandingBalance, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAge60, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lnk120Days, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAge120, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lnk90Days, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAge90, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label54, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label55, 3, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 20)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(713, 89)
        Me.TableLayoutPanel1.TabIndex = 53
        '
        'lnkCurrent
        '
        Me.lnkCurrent.AutoSize = True
        Me.lnkCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkCurrent.Location = New System.Drawing.Point(3, 0)
        Me.lnkCurrent.Name = "lnkCurrent"
        Me.lnkCurrent.Size = New System.Drawing.Size(93, 22)
        Me.lnkCurrent.TabIndex = 16
        Me.lnkCurrent.TabStop = True
        Me.lnkCurrent.Text = "Current"
        Me.lnkCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnkCurrent.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAccountBalance
        '
        Me.txtAccountBalance.BackColor = System.Drawing.SystemColors.Control
        Me.txtAccountBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccountBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAccountBalance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountBalance.Location = New System.Drawing.Point(498, 69)
        Me.txtAccountBalance.Name = "txtAccountBalance"
        Me.txtAccountBalance.ReadOnly = True
        Me.txtAccountBalance.Size = New System.Drawing.Size(212, 24)
        Me.txtAccountBalance.TabIndex = 51
        Me.txtAccountBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalUnappliedPayments
        '
        Me.txtTotalUnappliedPayments.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalUnappliedPayments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalUnappliedPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTotalUnappliedPayments.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalUnappliedPayments.Location = New System.Drawing.Point(498, 47)
        Me.txtTotalUnappliedPayments.Name = "txtTotalUnappliedPayments"
        Me.txtTotalUnappliedPayments.ReadOnly = True
        Me.txtTotalUnappliedPayments.Size = New System.Drawing.Size(212, 24)
        Me.txtTotalUnappliedPayments.TabIndex = 22
        Me.txtTotalUnappliedPayments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAgeCurrent
        '
        Me.txtAgeCurrent.BackColor = System.Drawing.SystemColors.Control
        Me.txtAgeCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgeCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgeCurrent.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeCurrent.Location = New System.Drawing.Point(3, 25)
        Me.txtAgeCurrent.Name = "txtAgeCurrent"
        Me.txtAgeCurrent.ReadOnly = True
        Me.txtAgeCurrent.Size = New System.Drawing.Size(93, 24)
        Me.txtAgeCurrent.TabIndex = 5
        Me.txtAgeCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnk30Days
        '
        Me.lnk30Days.AutoSize = True
        Me.lnk30Days.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnk30Days.Location = New System.Drawing.Point(102, 0)
        Me.lnk30Days.Name = "lnk30Days"
        Me.lnk30Days.Size = New System.Drawing.Size(93, 22)
        Me.lnk30Days.TabIndex = 17
        Me.lnk30Days.TabStop = True
        Me.lnk30Days.Text = "30 Days"
        Me.lnk30Days.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnk30Days.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAge30
        '
        Me.txtAge30.BackColor = System.Drawing.SystemColors.Control
        Me.txtAge30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAge30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAge30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge30.Location = New System.Drawing.Point(102, 25)
        Me.txtAge30.Name = "txtAge30"
        Me.txtAge30.ReadOnly = True
        Me.txtAge30.Size = New System.Drawing.Size(93, 24)
        Me.txtAge30.TabIndex = 7
        Me.txtAge30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnk60Days
        '
        Me.lnk60Days.AutoSize = True
        Me.lnk60Days.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnk60Days.Location = New System.Drawing.Point(201, 0)
        Me.lnk60Days.Name = "lnk60Days"
        Me.lnk60Days.Size = New System.Drawing.Size(93, 22)
        Me.lnk60Days.TabIndex = 18
        Me.lnk60Days.TabStop = True
        Me.lnk60Days.Text = "60 Days"
        Me.lnk60Days.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnk60Days.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAgeTotalOutstandingBal
        '
        Me.txtAgeTotalOutstandingBal.BackColor = System.Drawing.SystemColors.Control
        Me.txtAgeTotalOutstandingBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgeTotalOutstandingBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgeTotalOutstandingBal.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeTotalOutstandingBal.Location = New System.Drawing.Point(498, 25)
        Me.txtAgeTotalOutstandingBal.Name = "txtAgeTotalOutstandingBal"
        Me.txtAgeTotalOutstandingBal.ReadOnly = True
        Me.txtAgeTotalOutstandingBal.Size = New System.Drawing.Size(212, 24)
        Me.txtAgeTotalOutstandingBal.TabIndex = 15
        Me.txtAgeTotalOutstandingBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnkTotalOutstandingBalance
        '
        Me.lnkTotalOutstandingBalance.AutoSize = True
        Me.lnkTotalOutstandingBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnkTotalOutstandingBalance.Location = New System.Drawing.Point(498, 0)
        Me.lnkTotalOutstandingBalance.Name = "lnkTotalOutstandingBalance"
        Me.lnkTotalOutstandingBalance.Size = New System.Drawing.Size(212, 22)
        Me.lnkTotalOutstandingBalance.TabIndex = 21
        Me.lnkTotalOutstandingBalance.TabStop = True
        Me.lnkTotalOutstandingBalance.Text = "Total Outstanding Invoices:"
        Me.lnkTotalOutstandingBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnkTotalOutstandingBalance.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAge60
        '
        Me.txtAge60.BackColor = System.Drawing.SystemColors.Control
        Me.txtAge60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAge60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAge60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge60.Location = New System.Drawing.Point(201, 25)
        Me.txtAge60.Name = "txtAge60"
        Me.txtAge60.ReadOnly = True
        Me.txtAge60.Size = New System.Drawing.Size(93, 24)
        Me.txtAge60.TabIndex = 9
        Me.txtAge60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnk120Days
        '
        Me.lnk120Days.AutoSize = True
        Me.lnk120Days.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnk120Days.Location = New System.Drawing.Point(399, 0)
        Me.lnk120Days.Name = "lnk120Days"
        Me.lnk120Days.Size = New System.Drawing.Size(93, 22)
        Me.lnk120Days.TabIndex = 20
        Me.lnk120Days.TabStop = True
        Me.lnk120Days.Text = "120+ Days"
        Me.lnk120Days.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnk120Days.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAge120
        '
        Me.txtAge120.BackColor = System.Drawing.SystemColors.Control
        Me.txtAge120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAge120.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAge120.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge120.Location = New System.Drawing.Point(399, 25)
        Me.txtAge120.Name = "txtAge120"
        Me.txtAge120.ReadOnly = True
        Me.txtAge120.Size = New System.Drawing.Size(93, 24)
        Me.txtAge120.TabIndex = 13
        Me.txtAge120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnk90Days
        '
        Me.lnk90Days.AutoSize = True
        Me.lnk90Days.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lnk90Days.Location = New System.Drawing.Point(300, 0)
        Me.lnk90Days.Name = "lnk90Days"
        Me.lnk90Days.Size = New System.Drawing.Size(93, 22)
        Me.lnk90Days.TabIndex = 19
        Me.lnk90Days.TabStop = True
        Me.lnk90Days.Text = "90 Days"
        Me.lnk90Days.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnk90Days.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'txtAge90
        '
        Me.txtAge90.BackColor = System.Drawing.SystemColors.Control
        Me.txtAge90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAge90.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAge90.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge90.Location = New System.Drawing.Point(300, 25)
        Me.txtAge90.Name = "txtAge90"
        Me.txtAge90.ReadOnly = True
        Me.txtAge90.Size = New System.Drawing.Size(93, 24)
        Me.txtAge90.TabIndex = 11
        Me.txtAge90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label54, 2)
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label54.Location = New System.Drawing.Point(363, 44)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(129, 22)
        Me.Label54.TabIndex = 50
        Me.Label54.Text = "Total Unapplied Payments"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label55, 2)
        Me.Label55.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label55.Location = New System.Drawing.Point(356, 66)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(136, 23)
        Me.Label55.TabIndex = 52
        Me.Label55.Text = "Account Balance"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TabControl2)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(735, 496)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Summary"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Location = New System.Drawing.Point(0, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(610, 384)
        Me.TabControl2.TabIndex = 46
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Chart1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(602, 358)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Invoice Payments"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BackColor = System.Drawing.SystemColors.Window
        Me.Chart1.BorderLineColor = System.Drawing.Color.Black
        ChartArea4.Area3DStyle.Enable3D = True
        ChartArea4.Area3DStyle.RightAngleAxes = False
        ChartArea4.Area3DStyle.WallWidth = 4
        ChartArea4.Area3DStyle.XAngle = 15
        ChartArea4.Area3DStyle.YAngle = 15
        ChartArea4.Name = "Default"
        Me.Chart1.ChartAreas.Add(ChartArea4)
        Legend4.AutoFitText = False
        Legend4.Enabled = False
        Legend4.Font = New System.Drawing.Font("Verdana", 7.0!)
        Legend4.Name = "Default"
        Me.Chart1.Legends.Add(Legend4)
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = CType(3, Dundas.Charting.WinControl.ChartColorPalette)
        Series4.ChartType = "Line"
        Series4.Font = New System.Drawing.Font("Verdana", 7.0!)
        Series4.Name = "Default"
        Me.Chart1.Series.Add(Series4)
        Me.Chart1.Size = New System.Drawing.Size(602, 362)
        Me.Chart1.TabIndex = 42
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.lblTotalDuesVsNonDues)
        Me.TabPage3.Controls.Add(Me.Chart2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(602, 358)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Dues vs. Non-Dues"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.Label11.Location = New System.Drawing.Point(530, 323)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Total:"
        '
        'lblTotalDuesVsNonDues
        '
        Me.lblTotalDuesVsNonDues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalDuesVsNonDues.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.lblTotalDuesVsNonDues.Location = New System.Drawing.Point(530, 339)
        Me.lblTotalDuesVsNonDues.Name = "lblTotalDuesVsNonDues"
        Me.lblTotalDuesVsNonDues.Size = New System.Drawing.Size(64, 16)
        Me.lblTotalDuesVsNonDues.TabIndex = 1
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart2.BackColor = System.Drawing.SystemColors.Window
        ChartArea5.Area3DStyle.Enable3D = True
        ChartArea5.Name = "Default"
        Me.Chart2.ChartAreas.Add(ChartArea5)
        Legend5.BackColor = System.Drawing.SystemColors.Control
        Legend5.Name = "Default"
        Me.Chart2.Legends.Add(Legend5)
        Me.Chart2.Location = New System.Drawing.Point(0, 0)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = CType(3, Dundas.Charting.WinControl.ChartColorPalette)
        Series5.ChartType = "Pie"
        Series5.CustomAttributes = "LabelStyle=Outside"
        Series5.Font = New System.Drawing.Font("Verdana", 7.0!)
        Series5.LabelFormat = "C"
        Series5.Name = "Default"
        Series5.ShowLabelAsValue = True
        Me.Chart2.Series.Add(Series5)
        Me.Chart2.Size = New System.Drawing.Size(602, 372)
        Me.Chart2.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Chart3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(602, 358)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Aging Summary"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Chart3
        '
        Me.Chart3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart3.BackColor = System.Drawing.SystemColors.Window
        Me.Chart3.BorderLineColor = System.Drawing.Color.Black
        ChartArea6.Area3DStyle.Enable3D = True
        ChartArea6.Area3DStyle.WallWidth = 2
        ChartArea6.Area3DStyle.XAngle = 15
        ChartArea6.Area3DStyle.YAngle = 15
        ChartArea6.Name = "Default"
        Me.Chart3.ChartAreas.Add(ChartArea6)
        Legend6.Enabled = False
        Legend6.Name = "Default"
        Me.Chart3.Legends.Add(Legend6)
        Me.Chart3.Location = New System.Drawing.Point(0, 0)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Palette = CType(3, Dundas.Charting.WinControl.ChartColorPalette)
        Series6.Font = New System.Drawing.Font("Verdana", 7.0!)
        Series6.Name = "Default"
        Me.Chart3.Series.Add(Series6)
        Me.Chart3.Size = New System.Drawing.Size(602, 362)
        Me.Chart3.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.lstvTranSummary)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(602, 358)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = "Summary Info"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'lstvTranSummary
        '
        Me.lstvTranSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvTranSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstvTranSummary.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvTranSummary.GridLines = True
        Me.lstvTranSummary.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10})
        Me.lstvTranSummary.Location = New System.Drawing.Point(8, 8)
        Me.lstvTranSummary.Name = "lstvTranSummary"
        Me.lstvTranSummary.Size = New System.Drawing.Size(586, 347)
        Me.lstvTranSummary.TabIndex = 44
        Me.lstvTranSummary.UseCompatibleStateImageBehavior = False
        Me.lstvTranSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Summary "
        Me.ColumnHeader4.Width = 400
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 200
        '
        'colTranType
        '
        Me.colTranType.Title = "TranType"
        Me.colTranType.VisibleIndex = 1
        Me.colTranType.Width = 148
        Me.colTranType.Initialize("TranType")
        '
        'colTranID
        '
        Me.colTranID.Title = "Transaction ID"
        Me.colTranID.VisibleIndex = 3
        Me.colTranID.Initialize("TranID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 32
        Me.colProfileID.Initialize("ProfileID")
        '
        'colReportName
        '
        Me.colReportName.Title = "Report Name"
        Me.colReportName.Visible = False
        Me.colReportName.VisibleIndex = 33
        Me.colReportName.Width = 199
        Me.colReportName.Initialize("ReportName")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "Inv Num"
        Me.colInvoiceNum.VisibleIndex = 2
        Me.colInvoiceNum.Width = 106
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 0
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colDateDue
        '
        Me.colDateDue.FormatSpecifier = "d"
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 7
        Me.colDateDue.Initialize("DateDue")
        '
        'colTranAmount
        '
        Me.colTranAmount.FormatSpecifier = "c"
        Me.colTranAmount.Title = "Transaction Amount"
        Me.colTranAmount.VisibleIndex = 4
        Me.colTranAmount.Width = 153
        Me.colTranAmount.Initialize("TranAmount")
        '
        'colTranCode
        '
        Me.colTranCode.Title = "Transaction Code"
        Me.colTranCode.VisibleIndex = 5
        Me.colTranCode.Width = 120
        Me.colTranCode.Initialize("TranCode")
        '
        'colCheckNum
        '
        Me.colCheckNum.Title = "Check Number"
        Me.colCheckNum.VisibleIndex = 6
        Me.colCheckNum.Initialize("CheckNum")
        '
        'colRefno
        '
        Me.colRefno.Title = "Reference Number"
        Me.colRefno.VisibleIndex = 11
        Me.colRefno.Width = 212
        Me.colRefno.Initialize("Refno")
        '
        'colAccountNum
        '
        Me.colAccountNum.Title = "Display Account"
        Me.colAccountNum.VisibleIndex = 8
        Me.colAccountNum.Width = 125
        Me.colAccountNum.Initialize("AccountNum")
        '
        'colDebitAccount
        '
        Me.colDebitAccount.Title = "Debit Account"
        Me.colDebitAccount.VisibleIndex = 9
        Me.colDebitAccount.Width = 118
        Me.colDebitAccount.Initialize("DebitAccount")
        '
        'colCreditAccount
        '
        Me.colCreditAccount.Title = "Credit Account"
        Me.colCreditAccount.VisibleIndex = 10
        Me.colCreditAccount.Width = 123
        Me.colCreditAccount.Initialize("CreditAccount")
        '
        'colDebitAccountDescr
        '
        Me.colDebitAccountDescr.Title = "Debit Account"
        Me.colDebitAccountDescr.VisibleIndex = 34
        Me.colDebitAccountDescr.Width = 144
        Me.colDebitAccountDescr.Initialize("DebitAccountDescr")
        '
        'colCreditAccountDescr
        '
        Me.colCreditAccountDescr.Title = "Credit Account"
        Me.colCreditAccountDescr.VisibleIndex = 35
        Me.colCreditAccountDescr.Width = 152
        Me.colCreditAccountDescr.Initialize("CreditAccountDescr")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 12
        Me.colDescr.Width = 406
        Me.colDescr.Initialize("Descr")
        '
        'colPosted
        '
        Me.colPosted.Title = "Posted"
        Me.colPosted.VisibleIndex = 13
        Me.colPosted.Initialize("Posted")
        '
        'colDatePosted
        '
        Me.colDatePosted.FormatSpecifier = "d"
        Me.colDatePosted.Title = "Date Posted"
        Me.colDatePosted.VisibleIndex = 14
        Me.colDatePosted.Initialize("DatePosted")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 15
        Me.colChangedBy.Width = 131
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colBatch_Creation
        '
        Me.colBatch_Creation.Title = "Batch Creation"
        Me.colBatch_Creation.VisibleIndex = 16
        Me.colBatch_Creation.Width = 121
        Me.colBatch_Creation.Initialize("Batch_Creation")
        '
        'colBatch_Posting
        '
        Me.colBatch_Posting.Title = "Batch Posting"
        Me.colBatch_Posting.VisibleIndex = 17
        Me.colBatch_Posting.Width = 125
        Me.colBatch_Posting.Initialize("Batch_Posting")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 18
        Me.colServicePeriod_StartPeriod.Width = 195
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 19
        Me.colServicePeriod_EndPeriod.Width = 204
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colInvoiceAmt
        '
        Me.colInvoiceAmt.FormatSpecifier = "c"
        Me.colInvoiceAmt.Title = "Invoice Amount"
        Me.colInvoiceAmt.VisibleIndex = 23
        Me.colInvoiceAmt.Width = 141
        Me.colInvoiceAmt.Initialize("InvoiceAmt")
        '
        'colInvoicePaidAmount
        '
        Me.colInvoicePaidAmount.FormatSpecifier = "c"
        Me.colInvoicePaidAmount.Title = "Invoice Paid Amount"
        Me.colInvoicePaidAmount.VisibleIndex = 24
        Me.colInvoicePaidAmount.Width = 156
        Me.colInvoicePaidAmount.Initialize("InvoicePaidAmount")
        '
        'colSalesPerson
        '
        Me.colSalesPerson.Title = "Sales Person"
        Me.colSalesPerson.VisibleIndex = 25
        Me.colSalesPerson.Width = 181
        Me.colSalesPerson.Initialize("SalesPerson")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.Title = "Commission Percent"
        Me.colCommissionPercent.VisibleIndex = 26
        Me.colCommissionPercent.Width = 168
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.FormatSpecifier = "c"
        Me.colCommissionAmount.Title = "Commission Amount"
        Me.colCommissionAmount.VisibleIndex = 27
        Me.colCommissionAmount.Width = 175
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.Title = "Payment Header ID"
        Me.colPaymentHeaderID.VisibleIndex = 28
        Me.colPaymentHeaderID.Width = 151
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 29
        Me.colNotes.Width = 470
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 30
        Me.colDateCreated.Width = 116
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 31
        Me.colDateChanged.Width = 113
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colAdjustedLineItemAmount
        '
        Me.colAdjustedLineItemAmount.FormatSpecifier = "c"
        Me.colAdjustedLineItemAmount.Title = "Adjusted Line Item Amount"
        Me.colAdjustedLineItemAmount.VisibleIndex = 20
        Me.colAdjustedLineItemAmount.Width = 198
        Me.colAdjustedLineItemAmount.Initialize("AdjustedLineItemAmount")
        '
        'colAdjustedLineItemPaymentAmount
        '
        Me.colAdjustedLineItemPaymentAmount.FormatSpecifier = "c"
        Me.colAdjustedLineItemPaymentAmount.Title = "Adjusted Line Item Payment Amount"
        Me.colAdjustedLineItemPaymentAmount.VisibleIndex = 21
        Me.colAdjustedLineItemPaymentAmount.Width = 241
        Me.colAdjustedLineItemPaymentAmount.Initialize("AdjustedLineItemPaymentAmount")
        '
        'colAdjustedLineItemAmountDue
        '
        Me.colAdjustedLineItemAmountDue.FormatSpecifier = "c"
        Me.colAdjustedLineItemAmountDue.Title = "Adjusted Line Item Amount Due"
        Me.colAdjustedLineItemAmountDue.VisibleIndex = 22
        Me.colAdjustedLineItemAmountDue.Width = 216
        Me.colAdjustedLineItemAmountDue.Initialize("AdjustedLineItemAmountDue")
        '
        'colAccountingPackageID
        '
        Me.colAccountingPackageID.Title = "AccountingPackageID"
        Me.colAccountingPackageID.VisibleIndex = 36
        Me.colAccountingPackageID.Initialize("AccountingPackageID")
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(0, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 16)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "TRANSACTIONS:"
        '
        'daTransactions
        '
        Me.daTransactions.SelectCommand = Me.SqlSelectCommand15
        Me.daTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WC_GetProfileTransactions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TranType", "TranType"), New System.Data.Common.DataColumnMapping("TranID", "TranID"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("TranAmount", "TranAmount"), New System.Data.Common.DataColumnMapping("TranCode", "TranCode"), New System.Data.Common.DataColumnMapping("CheckNum", "CheckNum"), New System.Data.Common.DataColumnMapping("Refno", "Refno"), New System.Data.Common.DataColumnMapping("AccountNum", "AccountNum"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Posted", "Posted"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("Batch_Creation", "Batch_Creation"), New System.Data.Common.DataColumnMapping("Batch_Posting", "Batch_Posting"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriod", "ServicePeriod_StartPeriod"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriod", "ServicePeriod_EndPeriod"), New System.Data.Common.DataColumnMapping("InvoiceAmt", "InvoiceAmt"), New System.Data.Common.DataColumnMapping("InvoicePaidAmount", "InvoicePaidAmount"), New System.Data.Common.DataColumnMapping("SalesPerson", "SalesPerson"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("CommissionAmount", "CommissionAmount"), New System.Data.Common.DataColumnMapping("PaymentHeaderID", "PaymentHeaderID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("AdjustedLineItemAmount", "AdjustedLineItemAmount"), New System.Data.Common.DataColumnMapping("AdjustedLineItemPaymentAmount", "AdjustedLineItemPaymentAmount"), New System.Data.Common.DataColumnMapping("AdjustedLineItemAmountDue", "AdjustedLineItemAmountDue")})})
        '
        'SqlSelectCommand15
        '
        Me.SqlSelectCommand15.CommandText = "[WC_GetProfileTransactions]"
        Me.SqlSelectCommand15.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand15.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8)})
        '
        'daAllOpenTransactions
        '
        Me.daAllOpenTransactions.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAllOpenTransactions.InsertCommand = Me.SqlInsertCommand1
        Me.daAllOpenTransactions.SelectCommand = Me.SqlSelectCommand1
        Me.daAllOpenTransactions.UpdateCommand = Me.SqlUpdateCommand1
        '
        'lnkNewInvoice
        '
        Me.lnkNewInvoice.AutoSize = True
        Me.lnkNewInvoice.Location = New System.Drawing.Point(156, 5)
        Me.lnkNewInvoice.Name = "lnkNewInvoice"
        Me.lnkNewInvoice.Size = New System.Drawing.Size(122, 15)
        Me.lnkNewInvoice.TabIndex = 51
        Me.lnkNewInvoice.TabStop = True
        Me.lnkNewInvoice.Text = "Create a New Invoice"
        '
        'lnkNewPayment
        '
        Me.lnkNewPayment.AutoSize = True
        Me.lnkNewPayment.Location = New System.Drawing.Point(288, 5)
        Me.lnkNewPayment.Name = "lnkNewPayment"
        Me.lnkNewPayment.Size = New System.Drawing.Size(132, 15)
        Me.lnkNewPayment.TabIndex = 52
        Me.lnkNewPayment.TabStop = True
        Me.lnkNewPayment.Text = "Create a New Payment"
        '
        'lnkManageTransactions
        '
        Me.lnkManageTransactions.AutoSize = True
        Me.lnkManageTransactions.Location = New System.Drawing.Point(434, 5)
        Me.lnkManageTransactions.Name = "lnkManageTransactions"
        Me.lnkManageTransactions.Size = New System.Drawing.Size(110, 13)
        Me.lnkManageTransactions.TabIndex = 53
        Me.lnkManageTransactions.TabStop = True
        Me.lnkManageTransactions.Text = "Manage Transactions"
        '
        'frmProfilesMainTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 543)
        Me.Controls.Add(Me.lnkManageTransactions)
        Me.Controls.Add(Me.lnkNewPayment)
        Me.Controls.Add(Me.lnkNewInvoice)
        Me.Controls.Add(Me.TabControl4)
        Me.Controls.Add(Me.Label12)
        Me.Name = "frmProfilesMainTransactions"
        Me.Text = "frmProfilesMainTransactions"
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTransactions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
