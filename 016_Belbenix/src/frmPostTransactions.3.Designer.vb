Partial Class frmPostTransactions
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPostTransactions))
        Me.mnuTransactions = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.DsTransactions1 = New Belbenix.dsTransactions
        Me.daTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.dteTranStartDate = New System.Windows.Forms.DateTimePicker
        Me.dteTranEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.dgJournalEntries = New Xceed.Grid.GridControl
        Me.Column1 = New Xceed.Grid.Column
        Me.Column2 = New Xceed.Grid.Column
        Me.Column3 = New Xceed.Grid.Column
        Me.Column4 = New Xceed.Grid.Column
        Me.Column5 = New Xceed.Grid.Column
        Me.mnuJournalEntries = New System.Windows.Forms.ContextMenu
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2Column1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column2 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column3 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column4 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Column5 = New Xceed.Grid.DataCell
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2Column1 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column2 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column3 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column4 = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Column5 = New Xceed.Grid.ColumnManagerCell
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTotalDebits = New System.Windows.Forms.TextBox
        Me.txtTotalCredits = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTotalTransactions = New System.Windows.Forms.TextBox
        Me.dgTransactions = New Xceed.Grid.GridControl
        Me.colTranType = New Xceed.Grid.DataBoundColumn
        Me.colTranID = New Xceed.Grid.DataBoundColumn
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn
        Me.colApplyDate1 = New Xceed.Grid.DataBoundColumn
        Me.colTranAmount = New Xceed.Grid.DataBoundColumn
        Me.colTranCode = New Xceed.Grid.DataBoundColumn
        Me.colCheckNum1 = New Xceed.Grid.DataBoundColumn
        Me.colRefno1 = New Xceed.Grid.DataBoundColumn
        Me.colAccountNum = New Xceed.Grid.DataBoundColumn
        Me.colDebitAccount = New Xceed.Grid.DataBoundColumn
        Me.colCreditAccount = New Xceed.Grid.DataBoundColumn
        Me.colDescr = New Xceed.Grid.DataBoundColumn
        Me.colPosted1 = New Xceed.Grid.DataBoundColumn
        Me.colDatePosted1 = New Xceed.Grid.DataBoundColumn
        Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn
        Me.colBatch_Creation1 = New Xceed.Grid.DataBoundColumn
        Me.colBatch_Posting1 = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn
        Me.colInvoiceAmt = New Xceed.Grid.DataBoundColumn
        Me.colInvoicePaidAmount = New Xceed.Grid.DataBoundColumn
        Me.colSalesPerson = New Xceed.Grid.DataBoundColumn
        Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn
        Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn
        Me.colNotes3 = New Xceed.Grid.DataBoundColumn
        Me.colAdjustedLineItemAmountDue = New Xceed.Grid.DataBoundColumn
        Me.colAdjustedLineItemAmount = New Xceed.Grid.DataBoundColumn
        Me.colAdjustedLineItemPaymentAmount = New Xceed.Grid.DataBoundColumn
        Me.colDateDue = New Xceed.Grid.DataBoundColumn
        Me.colDateCreated10 = New Xceed.Grid.DataBoundColumn
        Me.colDateChanged10 = New Xceed.Grid.DataBoundColumn
        Me.colProfileID = New Xceed.Grid.DataBoundColumn
        Me.colReportName = New Xceed.Grid.DataBoundColumn
        Me.colDebitAccountDescr = New Xceed.Grid.DataBoundColumn
        Me.colCreditAccountDescr = New Xceed.Grid.DataBoundColumn
        Me.colAccountingPackageID = New Xceed.Grid.DataBoundColumn
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1TranType = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1TranID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell
        Me.DataCell1 = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1TranAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1TranCode = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CheckNum = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Refno = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AccountNum = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DebitAccount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CreditAccount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ServicePeriod_StartPeriod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ServicePeriod_EndPeriod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1InvoiceAmt = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1InvoicePaidAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1SalesPerson = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CommissionPercent = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CommissionAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AdjustedLineItemAmountDue = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AdjustedLineItemAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AdjustedLineItemPaymentAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DebitAccountDescr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CreditAccountDescr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AccountingPackageID = New Xceed.Grid.DataCell
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1TranType = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1TranID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1TranAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1TranCode = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CheckNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Refno = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AccountNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DebitAccount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CreditAccount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1InvoiceAmt = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1InvoicePaidAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1SalesPerson = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CommissionPercent = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CommissionAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AdjustedLineItemAmountDue = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AdjustedLineItemAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AdjustedLineItemPaymentAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DebitAccountDescr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CreditAccountDescr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AccountingPackageID = New Xceed.Grid.ColumnManagerCell
        Me.cmdExcelExport = New System.Windows.Forms.Button
        Me.cmdExcelExport2 = New System.Windows.Forms.Button
        Me.cmdPost = New System.Windows.Forms.Button
        Me.txtBatch = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.chkCreateJE = New System.Windows.Forms.CheckBox
        Me.cmdReport = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label11 = New System.Windows.Forms.Label
        Me.ddAccountingPackage = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ddTranType = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkShowAllUnpostedTransactions = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkShowMDGPXML = New System.Windows.Forms.CheckBox
        CType(Me.DsTransactions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgJournalEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuTransactions
        '
        Me.mnuTransactions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Remove Selected Transactions"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Refresh Summary Journal Entries"
        '
        'DsTransactions1
        '
        Me.DsTransactions1.DataSetName = "dsTransactions"
        Me.DsTransactions1.EnforceConstraints = False
        Me.DsTransactions1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTransactions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daTransactions
        '
        Me.daTransactions.SelectCommand = Me.SqlSelectCommand1
        Me.daTransactions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WC_GetTransactionsPosted", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TranType", "TranType"), New System.Data.Common.DataColumnMapping("TranID", "TranID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("TranAmount", "TranAmount"), New System.Data.Common.DataColumnMapping("TranCode", "TranCode"), New System.Data.Common.DataColumnMapping("CheckNum", "CheckNum"), New System.Data.Common.DataColumnMapping("Refno", "Refno"), New System.Data.Common.DataColumnMapping("AccountNum", "AccountNum"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("DebitAccountDescr", "DebitAccountDescr"), New System.Data.Common.DataColumnMapping("CreditAccountDescr", "CreditAccountDescr"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Posted", "Posted"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("Batch_Creation", "Batch_Creation"), New System.Data.Common.DataColumnMapping("Batch_Posting", "Batch_Posting"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriod", "ServicePeriod_StartPeriod"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriod", "ServicePeriod_EndPeriod"), New System.Data.Common.DataColumnMapping("InvoiceAmt", "InvoiceAmt"), New System.Data.Common.DataColumnMapping("InvoicePaidAmount", "InvoicePaidAmount"), New System.Data.Common.DataColumnMapping("SalesPerson", "SalesPerson"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("CommissionAmount", "CommissionAmount"), New System.Data.Common.DataColumnMapping("PaymentHeaderID", "PaymentHeaderID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("AdjustedLineItemAmount", "AdjustedLineItemAmount"), New System.Data.Common.DataColumnMapping("AdjustedLineItemPaymentAmount", "AdjustedLineItemPaymentAmount"), New System.Data.Common.DataColumnMapping("AdjustedLineItemAmountDue", "AdjustedLineItemAmountDue")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[WC_GetTransactionsPosted]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8), New System.Data.SqlClient.SqlParameter("@Posted", System.Data.SqlDbType.Bit, 1)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'dteTranStartDate
        '
        Me.dteTranStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTranStartDate.Location = New System.Drawing.Point(6, 19)
        Me.dteTranStartDate.Name = "dteTranStartDate"
        Me.dteTranStartDate.Size = New System.Drawing.Size(114, 22)
        Me.dteTranStartDate.TabIndex = 0
        '
        'dteTranEndDate
        '
        Me.dteTranEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTranEndDate.Location = New System.Drawing.Point(150, 19)
        Me.dteTranEndDate.Name = "dteTranEndDate"
        Me.dteTranEndDate.Size = New System.Drawing.Size(114, 22)
        Me.dteTranEndDate.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(121, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(852, 88)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 2
        Me.cmdRefresh.Text = "Refresh"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Detail Transactions To be Posted"
        '
        'dgJournalEntries
        '
        Me.dgJournalEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgJournalEntries.Columns.Add(Me.Column1)
        Me.dgJournalEntries.Columns.Add(Me.Column2)
        Me.dgJournalEntries.Columns.Add(Me.Column3)
        Me.dgJournalEntries.Columns.Add(Me.Column4)
        Me.dgJournalEntries.Columns.Add(Me.Column5)
        Me.dgJournalEntries.ContextMenu = Me.mnuJournalEntries
        Me.dgJournalEntries.DataRowTemplate = Me.dataRowTemplate2
        Me.dgJournalEntries.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgJournalEntries.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgJournalEntries.Location = New System.Drawing.Point(6, 50)
        Me.dgJournalEntries.Name = "dgJournalEntries"
        Me.dgJournalEntries.ReadOnly = True
        Me.dgJournalEntries.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.dgJournalEntries.Size = New System.Drawing.Size(884, 213)
        Me.dgJournalEntries.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.Column1.Title = "Account"
        Me.Column1.VisibleIndex = 0
        Me.Column1.Width = 314
        Me.Column1.Initialize("Account", GetType(String))
        '
        'Column2
        '
        Me.Column2.FormatSpecifier = "c"
        Me.Column2.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.Column2.VisibleIndex = 3
        Me.Column2.Width = 140
        Me.Column2.Initialize("Debit", GetType(Double))
        '
        'Column3
        '
        Me.Column3.FormatSpecifier = "c"
        Me.Column3.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.Column3.VisibleIndex = 4
        Me.Column3.Width = 140
        Me.Column3.Initialize("Credit", GetType(Double))
        '
        'Column4
        '
        Me.Column4.FormatSpecifier = "d"
        Me.Column4.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.Column4.Title = "Apply Date"
        Me.Column4.VisibleIndex = 2
        Me.Column4.Initialize("ApplyDate", GetType(Date))
        '
        'Column5
        '
        Me.Column5.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.Column5.Title = "Account Description"
        Me.Column5.VisibleIndex = 1
        Me.Column5.Width = 264
        Me.Column5.Initialize("AccountCodeDescr", GetType(String))
        '
        'mnuJournalEntries
        '
        Me.mnuJournalEntries.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Refresh Summary Journal Entries"
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Column5)
        '
        'celldataRowTemplate2Column1
        '
        Me.celldataRowTemplate2Column1.Initialize("Account")
        '
        'celldataRowTemplate2Column2
        '
        Me.celldataRowTemplate2Column2.Initialize("Debit")
        '
        'celldataRowTemplate2Column3
        '
        Me.celldataRowTemplate2Column3.Initialize("Credit")
        '
        'celldataRowTemplate2Column4
        '
        Me.celldataRowTemplate2Column4.Initialize("ApplyDate")
        '
        'celldataRowTemplate2Column5
        '
        Me.celldataRowTemplate2Column5.Initialize("AccountCodeDescr")
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Column5)
        '
        'cellColumnManagerRow2Column1
        '
        Me.cellColumnManagerRow2Column1.Initialize("Account")
        '
        'cellColumnManagerRow2Column2
        '
        Me.cellColumnManagerRow2Column2.Initialize("Debit")
        '
        'cellColumnManagerRow2Column3
        '
        Me.cellColumnManagerRow2Column3.Initialize("Credit")
        '
        'cellColumnManagerRow2Column4
        '
        Me.cellColumnManagerRow2Column4.Initialize("ApplyDate")
        '
        'cellColumnManagerRow2Column5
        '
        Me.cellColumnManagerRow2Column5.Initialize("AccountCodeDescr")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(264, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Transaction Posting"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(408, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Summary Journal Entries"
        '
        'txtTotalDebits
        '
        Me.txtTotalDebits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalDebits.Location = New System.Drawing.Point(586, 27)
        Me.txtTotalDebits.Name = "txtTotalDebits"
        Me.txtTotalDebits.ReadOnly = True
        Me.txtTotalDebits.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalDebits.TabIndex = 6
        Me.txtTotalDebits.Text = "0"
        Me.txtTotalDebits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCredits
        '
        Me.txtTotalCredits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalCredits.Location = New System.Drawing.Point(730, 27)
        Me.txtTotalCredits.Name = "txtTotalCredits"
        Me.txtTotalCredits.ReadOnly = True
        Me.txtTotalCredits.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalCredits.TabIndex = 7
        Me.txtTotalCredits.Text = "0"
        Me.txtTotalCredits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(586, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Debits"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(730, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Credits"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(586, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Total Transactions"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTotalTransactions
        '
        Me.txtTotalTransactions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalTransactions.Location = New System.Drawing.Point(730, 2)
        Me.txtTotalTransactions.Name = "txtTotalTransactions"
        Me.txtTotalTransactions.ReadOnly = True
        Me.txtTotalTransactions.Size = New System.Drawing.Size(136, 22)
        Me.txtTotalTransactions.TabIndex = 8
        Me.txtTotalTransactions.Text = "0"
        Me.txtTotalTransactions.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgTransactions
        '
        Me.dgTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTransactions.Columns.Add(Me.colTranType)
        Me.dgTransactions.Columns.Add(Me.colTranID)
        Me.dgTransactions.Columns.Add(Me.colInvoiceNum)
        Me.dgTransactions.Columns.Add(Me.colApplyDate1)
        Me.dgTransactions.Columns.Add(Me.colTranAmount)
        Me.dgTransactions.Columns.Add(Me.colTranCode)
        Me.dgTransactions.Columns.Add(Me.colCheckNum1)
        Me.dgTransactions.Columns.Add(Me.colRefno1)
        Me.dgTransactions.Columns.Add(Me.colAccountNum)
        Me.dgTransactions.Columns.Add(Me.colDebitAccount)
        Me.dgTransactions.Columns.Add(Me.colCreditAccount)
        Me.dgTransactions.Columns.Add(Me.colDescr)
        Me.dgTransactions.Columns.Add(Me.colPosted1)
        Me.dgTransactions.Columns.Add(Me.colDatePosted1)
        Me.dgTransactions.Columns.Add(Me.colChangedBy1)
        Me.dgTransactions.Columns.Add(Me.colBatch_Creation1)
        Me.dgTransactions.Columns.Add(Me.colBatch_Posting1)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgTransactions.Columns.Add(Me.colInvoiceAmt)
        Me.dgTransactions.Columns.Add(Me.colInvoicePaidAmount)
        Me.dgTransactions.Columns.Add(Me.colSalesPerson)
        Me.dgTransactions.Columns.Add(Me.colCommissionPercent)
        Me.dgTransactions.Columns.Add(Me.colCommissionAmount)
        Me.dgTransactions.Columns.Add(Me.colPaymentHeaderID)
        Me.dgTransactions.Columns.Add(Me.colNotes3)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemAmountDue)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemAmount)
        Me.dgTransactions.Columns.Add(Me.colAdjustedLineItemPaymentAmount)
        Me.dgTransactions.Columns.Add(Me.colDateDue)
        Me.dgTransactions.Columns.Add(Me.colDateCreated10)
        Me.dgTransactions.Columns.Add(Me.colDateChanged10)
        Me.dgTransactions.Columns.Add(Me.colProfileID)
        Me.dgTransactions.Columns.Add(Me.colReportName)
        Me.dgTransactions.Columns.Add(Me.colDebitAccountDescr)
        Me.dgTransactions.Columns.Add(Me.colCreditAccountDescr)
        Me.dgTransactions.Columns.Add(Me.colAccountingPackageID)
        Me.dgTransactions.ContextMenu = Me.mnuTransactions
        Me.dgTransactions.DataMember = "WC_GetTransactionsPosted"
        Me.dgTransactions.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTransactions.DataSource = Me.DsTransactions1
        Me.dgTransactions.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTransactions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTransactions.Location = New System.Drawing.Point(6, 26)
        Me.dgTransactions.Name = "dgTransactions"
        Me.dgTransactions.ReadOnly = True
        Me.dgTransactions.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.dgTransactions.Size = New System.Drawing.Size(884, 151)
        Me.dgTransactions.TabIndex = 40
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
        Me.colTranID.VisibleIndex = 8
        Me.colTranID.Initialize("TranID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "Inv Num"
        Me.colInvoiceNum.VisibleIndex = 5
        Me.colInvoiceNum.Width = 106
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colApplyDate1
        '
        Me.colApplyDate1.FormatSpecifier = "d"
        Me.colApplyDate1.Title = "Apply Date"
        Me.colApplyDate1.VisibleIndex = 0
        Me.colApplyDate1.Initialize("ApplyDate")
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
        Me.colTranCode.VisibleIndex = 6
        Me.colTranCode.Width = 120
        Me.colTranCode.Initialize("TranCode")
        '
        'colCheckNum1
        '
        Me.colCheckNum1.Title = "Check Number"
        Me.colCheckNum1.VisibleIndex = 7
        Me.colCheckNum1.Initialize("CheckNum")
        '
        'colRefno1
        '
        Me.colRefno1.Title = "Reference Number"
        Me.colRefno1.VisibleIndex = 11
        Me.colRefno1.Width = 212
        Me.colRefno1.Initialize("Refno")
        '
        'colAccountNum
        '
        Me.colAccountNum.Title = "Display Account"
        Me.colAccountNum.VisibleIndex = 10
        Me.colAccountNum.Width = 125
        Me.colAccountNum.Initialize("AccountNum")
        '
        'colDebitAccount
        '
        Me.colDebitAccount.ReadOnly = True
        Me.colDebitAccount.Title = "Debit Account"
        Me.colDebitAccount.VisibleIndex = 2
        Me.colDebitAccount.Width = 198
        Me.colDebitAccount.Initialize("DebitAccount")
        '
        'colCreditAccount
        '
        Me.colCreditAccount.ReadOnly = True
        Me.colCreditAccount.Title = "Credit Account"
        Me.colCreditAccount.VisibleIndex = 3
        Me.colCreditAccount.Width = 205
        Me.colCreditAccount.Initialize("CreditAccount")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 12
        Me.colDescr.Width = 406
        Me.colDescr.Initialize("Descr")
        '
        'colPosted1
        '
        Me.colPosted1.Title = "Posted"
        Me.colPosted1.VisibleIndex = 13
        Me.colPosted1.Initialize("Posted")
        '
        'colDatePosted1
        '
        Me.colDatePosted1.FormatSpecifier = "d"
        Me.colDatePosted1.Title = "Date Posted"
        Me.colDatePosted1.VisibleIndex = 14
        Me.colDatePosted1.Initialize("DatePosted")
        '
        'colChangedBy1
        '
        Me.colChangedBy1.Title = "Changed By"
        Me.colChangedBy1.VisibleIndex = 15
        Me.colChangedBy1.Width = 131
        Me.colChangedBy1.Initialize("ChangedBy")
        '
        'colBatch_Creation1
        '
        Me.colBatch_Creation1.Title = "Batch Creation"
        Me.colBatch_Creation1.VisibleIndex = 16
        Me.colBatch_Creation1.Width = 121
        Me.colBatch_Creation1.Initialize("Batch_Creation")
        '
        'colBatch_Posting1
        '
        Me.colBatch_Posting1.Title = "Batch Posting"
        Me.colBatch_Posting1.VisibleIndex = 17
        Me.colBatch_Posting1.Width = 125
        Me.colBatch_Posting1.Initialize("Batch_Posting")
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
        'colNotes3
        '
        Me.colNotes3.Title = "Notes"
        Me.colNotes3.VisibleIndex = 29
        Me.colNotes3.Width = 470
        Me.colNotes3.Initialize("Notes")
        '
        'colAdjustedLineItemAmountDue
        '
        Me.colAdjustedLineItemAmountDue.FormatSpecifier = "c"
        Me.colAdjustedLineItemAmountDue.Title = "Adjusted Line Item Amount Due"
        Me.colAdjustedLineItemAmountDue.VisibleIndex = 22
        Me.colAdjustedLineItemAmountDue.Width = 216
        Me.colAdjustedLineItemAmountDue.Initialize("AdjustedLineItemAmountDue")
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
        'colDateDue
        '
        Me.colDateDue.FormatSpecifier = "d"
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 9
        Me.colDateDue.Initialize("DateDue")
        '
        'colDateCreated10
        '
        Me.colDateCreated10.FormatSpecifier = "d"
        Me.colDateCreated10.Title = "Date Created"
        Me.colDateCreated10.VisibleIndex = 30
        Me.colDateCreated10.Width = 116
        Me.colDateCreated10.Initialize("DateCreated")
        '
        'colDateChanged10
        '
        Me.colDateChanged10.FormatSpecifier = "d"
        Me.colDateChanged10.Title = "Date Changed"
        Me.colDateChanged10.VisibleIndex = 31
        Me.colDateChanged10.Width = 113
        Me.colDateChanged10.Initialize("DateChanged")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 32
        Me.colProfileID.Initialize("ProfileID")
        '
        'colReportName
        '
        Me.colReportName.Title = "Profile Name"
        Me.colReportName.VisibleIndex = 33
        Me.colReportName.Width = 318
        Me.colReportName.Initialize("ReportName")
        '
        'colDebitAccountDescr
        '
        Me.colDebitAccountDescr.Title = "Debit Account Description (Accrual Basis)"
        Me.colDebitAccountDescr.VisibleIndex = 34
        Me.colDebitAccountDescr.Width = 277
        Me.colDebitAccountDescr.Initialize("DebitAccountDescr")
        '
        'colCreditAccountDescr
        '
        Me.colCreditAccountDescr.Title = "Credit Account Description (Accrual Basis)"
        Me.colCreditAccountDescr.VisibleIndex = 35
        Me.colCreditAccountDescr.Width = 280
        Me.colCreditAccountDescr.Initialize("CreditAccountDescr")
        '
        'colAccountingPackageID
        '
        Me.colAccountingPackageID.Title = "Accounting Package ID"
        Me.colAccountingPackageID.VisibleIndex = 36
        Me.colAccountingPackageID.Width = 169
        Me.colAccountingPackageID.Initialize("AccountingPackageID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.DataCell1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CheckNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Refno)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AccountNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAccount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Creation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceAmt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoicePaidAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesPerson)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionPercent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustedLineItemAmountDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustedLineItemAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustedLineItemPaymentAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DebitAccountDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CreditAccountDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AccountingPackageID)
        '
        'celldataRowTemplate1TranType
        '
        Me.celldataRowTemplate1TranType.Initialize("TranType")
        '
        'celldataRowTemplate1TranID
        '
        Me.celldataRowTemplate1TranID.Initialize("TranID")
        '
        'celldataRowTemplate1InvoiceNum
        '
        Me.celldataRowTemplate1InvoiceNum.Initialize("InvoiceNum")
        '
        'DataCell1
        '
        Me.DataCell1.Initialize("ApplyDate")
        '
        'celldataRowTemplate1TranAmount
        '
        Me.celldataRowTemplate1TranAmount.Initialize("TranAmount")
        '
        'celldataRowTemplate1TranCode
        '
        Me.celldataRowTemplate1TranCode.Initialize("TranCode")
        '
        'celldataRowTemplate1CheckNum
        '
        Me.celldataRowTemplate1CheckNum.Initialize("CheckNum")
        '
        'celldataRowTemplate1Refno
        '
        Me.celldataRowTemplate1Refno.Initialize("Refno")
        '
        'celldataRowTemplate1AccountNum
        '
        Me.celldataRowTemplate1AccountNum.Initialize("AccountNum")
        '
        'celldataRowTemplate1DebitAccount
        '
        Me.celldataRowTemplate1DebitAccount.Initialize("DebitAccount")
        '
        'celldataRowTemplate1CreditAccount
        '
        Me.celldataRowTemplate1CreditAccount.Initialize("CreditAccount")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1Posted
        '
        Me.celldataRowTemplate1Posted.Initialize("Posted")
        '
        'celldataRowTemplate1DatePosted
        '
        Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1Batch_Creation
        '
        Me.celldataRowTemplate1Batch_Creation.Initialize("Batch_Creation")
        '
        'celldataRowTemplate1Batch_Posting
        '
        Me.celldataRowTemplate1Batch_Posting.Initialize("Batch_Posting")
        '
        'celldataRowTemplate1ServicePeriod_StartPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'celldataRowTemplate1ServicePeriod_EndPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'celldataRowTemplate1InvoiceAmt
        '
        Me.celldataRowTemplate1InvoiceAmt.Initialize("InvoiceAmt")
        '
        'celldataRowTemplate1InvoicePaidAmount
        '
        Me.celldataRowTemplate1InvoicePaidAmount.Initialize("InvoicePaidAmount")
        '
        'celldataRowTemplate1SalesPerson
        '
        Me.celldataRowTemplate1SalesPerson.Initialize("SalesPerson")
        '
        'celldataRowTemplate1CommissionPercent
        '
        Me.celldataRowTemplate1CommissionPercent.Initialize("CommissionPercent")
        '
        'celldataRowTemplate1CommissionAmount
        '
        Me.celldataRowTemplate1CommissionAmount.Initialize("CommissionAmount")
        '
        'celldataRowTemplate1PaymentHeaderID
        '
        Me.celldataRowTemplate1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        '
        'celldataRowTemplate1AdjustedLineItemAmountDue
        '
        Me.celldataRowTemplate1AdjustedLineItemAmountDue.Initialize("AdjustedLineItemAmountDue")
        '
        'celldataRowTemplate1AdjustedLineItemAmount
        '
        Me.celldataRowTemplate1AdjustedLineItemAmount.Initialize("AdjustedLineItemAmount")
        '
        'celldataRowTemplate1AdjustedLineItemPaymentAmount
        '
        Me.celldataRowTemplate1AdjustedLineItemPaymentAmount.Initialize("AdjustedLineItemPaymentAmount")
        '
        'celldataRowTemplate1DateDue
        '
        Me.celldataRowTemplate1DateDue.Initialize("DateDue")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1DebitAccountDescr
        '
        Me.celldataRowTemplate1DebitAccountDescr.Initialize("DebitAccountDescr")
        '
        'celldataRowTemplate1CreditAccountDescr
        '
        Me.celldataRowTemplate1CreditAccountDescr.Initialize("CreditAccountDescr")
        '
        'celldataRowTemplate1AccountingPackageID
        '
        Me.celldataRowTemplate1AccountingPackageID.Initialize("AccountingPackageID")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CheckNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Refno)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AccountNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAccount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Creation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceAmt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoicePaidAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesPerson)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionPercent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustedLineItemAmountDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustedLineItemAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustedLineItemPaymentAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DebitAccountDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CreditAccountDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AccountingPackageID)
        '
        'cellColumnManagerRow1TranType
        '
        Me.cellColumnManagerRow1TranType.Initialize("TranType")
        '
        'cellColumnManagerRow1TranID
        '
        Me.cellColumnManagerRow1TranID.Initialize("TranID")
        '
        'cellColumnManagerRow1InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow1ApplyDate
        '
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow1TranAmount
        '
        Me.cellColumnManagerRow1TranAmount.Initialize("TranAmount")
        '
        'cellColumnManagerRow1TranCode
        '
        Me.cellColumnManagerRow1TranCode.Initialize("TranCode")
        '
        'cellColumnManagerRow1CheckNum
        '
        Me.cellColumnManagerRow1CheckNum.Initialize("CheckNum")
        '
        'cellColumnManagerRow1Refno
        '
        Me.cellColumnManagerRow1Refno.Initialize("Refno")
        '
        'cellColumnManagerRow1AccountNum
        '
        Me.cellColumnManagerRow1AccountNum.Initialize("AccountNum")
        '
        'cellColumnManagerRow1DebitAccount
        '
        Me.cellColumnManagerRow1DebitAccount.Initialize("DebitAccount")
        '
        'cellColumnManagerRow1CreditAccount
        '
        Me.cellColumnManagerRow1CreditAccount.Initialize("CreditAccount")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1Posted
        '
        Me.cellColumnManagerRow1Posted.Initialize("Posted")
        '
        'cellColumnManagerRow1DatePosted
        '
        Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1Batch_Creation
        '
        Me.cellColumnManagerRow1Batch_Creation.Initialize("Batch_Creation")
        '
        'cellColumnManagerRow1Batch_Posting
        '
        Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
        '
        'cellColumnManagerRow1ServicePeriod_StartPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellColumnManagerRow1ServicePeriod_EndPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellColumnManagerRow1InvoiceAmt
        '
        Me.cellColumnManagerRow1InvoiceAmt.Initialize("InvoiceAmt")
        '
        'cellColumnManagerRow1InvoicePaidAmount
        '
        Me.cellColumnManagerRow1InvoicePaidAmount.Initialize("InvoicePaidAmount")
        '
        'cellColumnManagerRow1SalesPerson
        '
        Me.cellColumnManagerRow1SalesPerson.Initialize("SalesPerson")
        '
        'cellColumnManagerRow1CommissionPercent
        '
        Me.cellColumnManagerRow1CommissionPercent.Initialize("CommissionPercent")
        '
        'cellColumnManagerRow1CommissionAmount
        '
        Me.cellColumnManagerRow1CommissionAmount.Initialize("CommissionAmount")
        '
        'cellColumnManagerRow1PaymentHeaderID
        '
        Me.cellColumnManagerRow1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        '
        'cellColumnManagerRow1AdjustedLineItemAmountDue
        '
        Me.cellColumnManagerRow1AdjustedLineItemAmountDue.Initialize("AdjustedLineItemAmountDue")
        '
        'cellColumnManagerRow1AdjustedLineItemAmount
        '
        Me.cellColumnManagerRow1AdjustedLineItemAmount.Initialize("AdjustedLineItemAmount")
        '
        'cellColumnManagerRow1AdjustedLineItemPaymentAmount
        '
        Me.cellColumnManagerRow1AdjustedLineItemPaymentAmount.Initialize("AdjustedLineItemPaymentAmount")
        '
        'cellColumnManagerRow1DateDue
        '
        Me.cellColumnManagerRow1DateDue.Initialize("DateDue")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1DebitAccountDescr
        '
        Me.cellColumnManagerRow1DebitAccountDescr.Initialize("DebitAccountDescr")
        '
        'cellColumnManagerRow1CreditAccountDescr
        '
        Me.cellColumnManagerRow1CreditAccountDescr.Initialize("CreditAccountDescr")
        '
        'cellColumnManagerRow1AccountingPackageID
        '
        Me.cellColumnManagerRow1AccountingPackageID.Initialize("AccountingPackageID")
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.CausesValidation = False
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(866, 27)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 41
        '
        'cmdExcelExport2
        '
        Me.cmdExcelExport2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport2.CausesValidation = False
        Me.cmdExcelExport2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExcelExport2.Image = CType(resources.GetObject("cmdExcelExport2.Image"), System.Drawing.Image)
        Me.cmdExcelExport2.Location = New System.Drawing.Point(866, 2)
        Me.cmdExcelExport2.Name = "cmdExcelExport2"
        Me.cmdExcelExport2.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport2.TabIndex = 42
        '
        'cmdPost
        '
        Me.cmdPost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPost.Enabled = False
        Me.cmdPost.Location = New System.Drawing.Point(192, 643)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.Size = New System.Drawing.Size(176, 23)
        Me.cmdPost.TabIndex = 5
        Me.cmdPost.Text = "Post Transactions"
        '
        'txtBatch
        '
        Me.txtBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBatch.Location = New System.Drawing.Point(759, 644)
        Me.txtBatch.Name = "txtBatch"
        Me.txtBatch.ReadOnly = True
        Me.txtBatch.Size = New System.Drawing.Size(149, 22)
        Me.txtBatch.TabIndex = 9
        Me.txtBatch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(657, 642)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 24)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Posting Batch"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(333, 613)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(403, 23)
        Me.lblStatus.TabIndex = 47
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCreateJE
        '
        Me.chkCreateJE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCreateJE.Location = New System.Drawing.Point(8, 613)
        Me.chkCreateJE.Name = "chkCreateJE"
        Me.chkCreateJE.Size = New System.Drawing.Size(319, 24)
        Me.chkCreateJE.TabIndex = 3
        Me.chkCreateJE.Text = "Create Accounting Package Journal Entries"
        '
        'cmdReport
        '
        Me.cmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReport.Location = New System.Drawing.Point(8, 643)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(176, 23)
        Me.cmdReport.TabIndex = 4
        Me.cmdReport.Text = "View Pre-Posting Report"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 146)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgJournalEntries)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdExcelExport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTotalDebits)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTotalCredits)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgTransactions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdExcelExport2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtTotalTransactions)
        Me.SplitContainer1.Size = New System.Drawing.Size(908, 458)
        Me.SplitContainer1.SplitterDistance = 270
        Me.SplitContainer1.TabIndex = 48
        Me.SplitContainer1.Text = "SplitContainer1"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Info
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.Label11.Location = New System.Drawing.Point(8, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(850, 44)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'ddAccountingPackage
        '
        Me.ddAccountingPackage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAccountingPackage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAccountingPackage.FormattingEnabled = True
        Me.ddAccountingPackage.Location = New System.Drawing.Point(281, 88)
        Me.ddAccountingPackage.Name = "ddAccountingPackage"
        Me.ddAccountingPackage.Size = New System.Drawing.Size(426, 22)
        Me.ddAccountingPackage.TabIndex = 58
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(278, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(374, 14)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = "Display transactions for the following accounting package:"
        '
        'ddTranType
        '
        Me.ddTranType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddTranType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddTranType.FormattingEnabled = True
        Me.ddTranType.Items.AddRange(New Object() {"All", "Invoice Line Item", "Invoice Payment", "Adjustment", "Unapplied Payment"})
        Me.ddTranType.Location = New System.Drawing.Point(713, 88)
        Me.ddTranType.Name = "ddTranType"
        Me.ddTranType.Size = New System.Drawing.Size(132, 22)
        Me.ddTranType.TabIndex = 60
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(710, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 14)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Transaction type:"
        '
        'chkShowAllUnpostedTransactions
        '
        Me.chkShowAllUnpostedTransactions.AutoSize = True
        Me.chkShowAllUnpostedTransactions.Location = New System.Drawing.Point(6, 45)
        Me.chkShowAllUnpostedTransactions.Name = "chkShowAllUnpostedTransactions"
        Me.chkShowAllUnpostedTransactions.Size = New System.Drawing.Size(225, 18)
        Me.chkShowAllUnpostedTransactions.TabIndex = 61
        Me.chkShowAllUnpostedTransactions.Text = "Show all unposted transactions"
        Me.chkShowAllUnpostedTransactions.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dteTranStartDate)
        Me.GroupBox1.Controls.Add(Me.chkShowAllUnpostedTransactions)
        Me.GroupBox1.Controls.Add(Me.dteTranEndDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 65)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select unposted transactions from:"
        '
        'chkShowMDGPXML
        '
        Me.chkShowMDGPXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowMDGPXML.AutoSize = True
        Me.chkShowMDGPXML.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chkShowMDGPXML.Location = New System.Drawing.Point(759, 618)
        Me.chkShowMDGPXML.Name = "chkShowMDGPXML"
        Me.chkShowMDGPXML.Size = New System.Drawing.Size(155, 16)
        Me.chkShowMDGPXML.TabIndex = 63
        Me.chkShowMDGPXML.Text = "Show xml sent to MDGP"
        Me.chkShowMDGPXML.UseVisualStyleBackColor = True
        Me.chkShowMDGPXML.Visible = False
        '
        'frmPostTransactions
        '
        Me.ClientSize = New System.Drawing.Size(928, 669)
        Me.Controls.Add(Me.chkShowMDGPXML)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ddTranType)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ddAccountingPackage)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cmdReport)
        Me.Controls.Add(Me.chkCreateJE)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtBatch)
        Me.Controls.Add(Me.cmdPost)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPostTransactions"
        Me.Text = "Post Transactions"
        CType(Me.DsTransactions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgJournalEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
