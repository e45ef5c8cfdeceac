Partial Class frmInvoicesAutoGenerate
	Inherits WC_WindowsForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoicesAutoGenerate))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkViewXML = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dgInvoicesToCreate = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colBillingID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colAnchorMonth = New Xceed.Grid.DataBoundColumn()
        Me.colAnchorDay = New Xceed.Grid.DataBoundColumn()
        Me.colStartingYear = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colQuantity = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colBillingCycle = New Xceed.Grid.DataBoundColumn()
        Me.colAmountPerCycle = New Xceed.Grid.DataBoundColumn()
        Me.colYearlyAmount = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colOptions = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceSeparately = New Xceed.Grid.DataBoundColumn()
        Me.colBillManually = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriodDay = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriodDay = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDateDay = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colBillingExpires = New Xceed.Grid.DataBoundColumn()
        Me.colBillingExpireDate = New Xceed.Grid.DataBoundColumn()
        Me.colAttention = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colContract = New Xceed.Grid.DataBoundColumn()
        Me.colFairShare = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
        Me.colBTName = New Xceed.Grid.DataBoundColumn()
        Me.colBTAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colBTAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colBTCity = New Xceed.Grid.DataBoundColumn()
        Me.colBTState = New Xceed.Grid.DataBoundColumn()
        Me.colBTZip = New Xceed.Grid.DataBoundColumn()
        Me.colBTZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colSTName = New Xceed.Grid.DataBoundColumn()
        Me.colSTAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colSTAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colSTCity = New Xceed.Grid.DataBoundColumn()
        Me.colSTState = New Xceed.Grid.DataBoundColumn()
        Me.colSTZip = New Xceed.Grid.DataBoundColumn()
        Me.colSTZipExt = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AnchorMonth = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AnchorDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartingYear = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Quantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingCycle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AmountPerCycle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1YearlyAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Options = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceSeparately = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillManually = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_StartPeriodDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_EndPeriodDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDateDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingExpires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingExpireDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Contract = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FairShare = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BTZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1STZipExt = New Xceed.Grid.DataCell()
        Me.DsBillingsAndProfiles1 = New Belbenix.dsBillingsAndProfiles()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AnchorMonth = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AnchorDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartingYear = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingCycle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AmountPerCycle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1YearlyAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Options = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceSeparately = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillManually = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDateDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingExpires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingExpireDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Attention = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Contract = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FairShare = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BTZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1STZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkIncludeManual = New System.Windows.Forms.CheckBox()
        Me.txtApplyYear = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.txtCreationBatchNum = New System.Windows.Forms.TextBox()
        Me.dteInvoiceDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.ddAnchorMonth = New System.Windows.Forms.ComboBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdPreviewInvoices = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.cmdtest = New System.Windows.Forms.Button()
        Me.txtEventID = New System.Windows.Forms.TextBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daBillingsAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dsBillManually = New System.Data.DataSet()
        Me.Tab = New System.Data.DataTable()
        Me.DsBillManually1 = New Belbenix.dsBillingsAndProfiles()
        Me.dsAutoInvoiceGeneration1 = New Belbenix.dsBillingsAndProfiles()
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.colAllowMultipleRecords = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1AllowMultipleRecords = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AllowMultipleRecords = New Xceed.Grid.DataCell()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgInvoicesToCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBillingsAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dsBillManually, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBillManually1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAutoInvoiceGeneration1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 520)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkViewXML)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.dgInvoicesToCreate)
        Me.TabPage1.Controls.Add(Me.ddRevenueItem)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.cmdExcelExport)
        Me.TabPage1.Controls.Add(Me.cmdDone)
        Me.TabPage1.Controls.Add(Me.ddAnchorMonth)
        Me.TabPage1.Controls.Add(Me.cmdClose)
        Me.TabPage1.Controls.Add(Me.cmdGenerate)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cmdPreviewInvoices)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(768, 493)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Recurring Invoices"
        '
        'chkViewXML
        '
        Me.chkViewXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkViewXML.AutoSize = True
        Me.chkViewXML.Location = New System.Drawing.Point(466, 458)
        Me.chkViewXML.Name = "chkViewXML"
        Me.chkViewXML.Size = New System.Drawing.Size(286, 18)
        Me.chkViewXML.TabIndex = 108
        Me.chkViewXML.Text = "View the XML Sent to the Remote Service"
        Me.chkViewXML.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(248, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(474, 16)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "(ONLY SELECTED ROWS IN THE DATAGRID WILL BE PROCESSED)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgInvoicesToCreate
        '
        Me.dgInvoicesToCreate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInvoicesToCreate.Columns.Add(Me.colASF)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBillingID)
        Me.dgInvoicesToCreate.Columns.Add(Me.colProfileID)
        Me.dgInvoicesToCreate.Columns.Add(Me.colAnchorMonth)
        Me.dgInvoicesToCreate.Columns.Add(Me.colAnchorDay)
        Me.dgInvoicesToCreate.Columns.Add(Me.colStartingYear)
        Me.dgInvoicesToCreate.Columns.Add(Me.colRevenueItem)
        Me.dgInvoicesToCreate.Columns.Add(Me.colItemNum)
        Me.dgInvoicesToCreate.Columns.Add(Me.colQuantity)
        Me.dgInvoicesToCreate.Columns.Add(Me.colUnitPrice)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBasePrice)
        Me.dgInvoicesToCreate.Columns.Add(Me.colFlatFee)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBillingCycle)
        Me.dgInvoicesToCreate.Columns.Add(Me.colAmountPerCycle)
        Me.dgInvoicesToCreate.Columns.Add(Me.colYearlyAmount)
        Me.dgInvoicesToCreate.Columns.Add(Me.colNotes)
        Me.dgInvoicesToCreate.Columns.Add(Me.colDateCreated)
        Me.dgInvoicesToCreate.Columns.Add(Me.colDateChanged)
        Me.dgInvoicesToCreate.Columns.Add(Me.colChangedBy)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSoldBy)
        Me.dgInvoicesToCreate.Columns.Add(Me.colTaxable)
        Me.dgInvoicesToCreate.Columns.Add(Me.colDescr)
        Me.dgInvoicesToCreate.Columns.Add(Me.colOptions)
        Me.dgInvoicesToCreate.Columns.Add(Me.colInvoiceSeparately)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBillManually)
        Me.dgInvoicesToCreate.Columns.Add(Me.colServicePeriod_StartPeriodDay)
        Me.dgInvoicesToCreate.Columns.Add(Me.colServicePeriod_EndPeriodDay)
        Me.dgInvoicesToCreate.Columns.Add(Me.colApplyDateDay)
        Me.dgInvoicesToCreate.Columns.Add(Me.colInactive)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBillingExpires)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBillingExpireDate)
        Me.dgInvoicesToCreate.Columns.Add(Me.colAttention)
        Me.dgInvoicesToCreate.Columns.Add(Me.colItemName)
        Me.dgInvoicesToCreate.Columns.Add(Me.colDateInactive)
        Me.dgInvoicesToCreate.Columns.Add(Me.colContract)
        Me.dgInvoicesToCreate.Columns.Add(Me.colFairShare)
        Me.dgInvoicesToCreate.Columns.Add(Me.colPledgeID)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTName)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTAddress1)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTAddress2)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTCity)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTState)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTZip)
        Me.dgInvoicesToCreate.Columns.Add(Me.colBTZipExt)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTName)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTAddress1)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTAddress2)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTCity)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTState)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTZip)
        Me.dgInvoicesToCreate.Columns.Add(Me.colSTZipExt)
        Me.dgInvoicesToCreate.Columns.Add(Me.colAllowMultipleRecords)
        Me.dgInvoicesToCreate.ContextMenu = Me.ContextMenu1
        Me.dgInvoicesToCreate.DataMember = "Billing"
        Me.dgInvoicesToCreate.DataRowTemplate = Me.dataRowTemplate1
        Me.dgInvoicesToCreate.DataSource = Me.DsBillingsAndProfiles1
        Me.dgInvoicesToCreate.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgInvoicesToCreate.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgInvoicesToCreate.Location = New System.Drawing.Point(16, 248)
        Me.dgInvoicesToCreate.Name = "dgInvoicesToCreate"
        Me.dgInvoicesToCreate.ReadOnly = True
        Me.dgInvoicesToCreate.Size = New System.Drawing.Size(736, 199)
        Me.dgInvoicesToCreate.TabIndex = 104
        '
        'colASF
        '
        Me.colASF.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 1
        Me.colASF.Width = 262
        Me.colASF.Initialize("ASF")
        '
        'colBillingID
        '
        Me.colBillingID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.Visible = False
        Me.colBillingID.VisibleIndex = 0
        Me.colBillingID.Initialize("BillingID")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 14
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAnchorMonth
        '
        Me.colAnchorMonth.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAnchorMonth.Title = "Anchor Month"
        Me.colAnchorMonth.VisibleIndex = 6
        Me.colAnchorMonth.Initialize("AnchorMonth")
        '
        'colAnchorDay
        '
        Me.colAnchorDay.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAnchorDay.Title = "Anchor Day"
        Me.colAnchorDay.VisibleIndex = 7
        Me.colAnchorDay.Initialize("AnchorDay")
        '
        'colStartingYear
        '
        Me.colStartingYear.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colStartingYear.Title = "Starting Year"
        Me.colStartingYear.VisibleIndex = 8
        Me.colStartingYear.Initialize("StartingYear")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colRevenueItem.Title = "RevenueItem"
        Me.colRevenueItem.Visible = False
        Me.colRevenueItem.VisibleIndex = 3
        Me.colRevenueItem.Width = 100
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colItemNum
        '
        Me.colItemNum.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 25
        Me.colItemNum.Initialize("ItemNum")
        '
        'colQuantity
        '
        Me.colQuantity.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.Visible = False
        Me.colQuantity.VisibleIndex = 19
        Me.colQuantity.Initialize("Quantity")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colUnitPrice.Title = "UnitPrice"
        Me.colUnitPrice.Visible = False
        Me.colUnitPrice.VisibleIndex = 23
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colBasePrice
        '
        Me.colBasePrice.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colBasePrice.Title = "BasePrice"
        Me.colBasePrice.Visible = False
        Me.colBasePrice.VisibleIndex = 22
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colFlatFee.Title = "FlatFee"
        Me.colFlatFee.Visible = False
        Me.colFlatFee.VisibleIndex = 24
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colBillingCycle
        '
        Me.colBillingCycle.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colBillingCycle.Title = "Billing Cycle"
        Me.colBillingCycle.VisibleIndex = 9
        Me.colBillingCycle.Width = 139
        Me.colBillingCycle.Initialize("BillingCycle")
        '
        'colAmountPerCycle
        '
        Me.colAmountPerCycle.FormatSpecifier = "c"
        Me.colAmountPerCycle.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAmountPerCycle.Title = "Amount Per Cycle"
        Me.colAmountPerCycle.VisibleIndex = 4
        Me.colAmountPerCycle.Width = 128
        Me.colAmountPerCycle.Initialize("AmountPerCycle")
        '
        'colYearlyAmount
        '
        Me.colYearlyAmount.FormatSpecifier = "c"
        Me.colYearlyAmount.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colYearlyAmount.Title = "Yearly Amount"
        Me.colYearlyAmount.VisibleIndex = 5
        Me.colYearlyAmount.Width = 121
        Me.colYearlyAmount.Initialize("YearlyAmount")
        '
        'colNotes
        '
        Me.colNotes.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 15
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 26
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 28
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 10
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 27
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colTaxable
        '
        Me.colTaxable.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 11
        Me.colTaxable.Initialize("Taxable")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDescr.Title = "Descr"
        Me.colDescr.VisibleIndex = 16
        Me.colDescr.Initialize("Descr")
        '
        'colOptions
        '
        Me.colOptions.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colOptions.Title = "Options"
        Me.colOptions.Visible = False
        Me.colOptions.VisibleIndex = 18
        Me.colOptions.Initialize("Options")
        '
        'colInvoiceSeparately
        '
        Me.colInvoiceSeparately.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colInvoiceSeparately.Title = "Invoice Separately"
        Me.colInvoiceSeparately.VisibleIndex = 12
        Me.colInvoiceSeparately.Width = 126
        Me.colInvoiceSeparately.Initialize("InvoiceSeparately")
        '
        'colBillManually
        '
        Me.colBillManually.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colBillManually.Title = "Bill Manually"
        Me.colBillManually.VisibleIndex = 13
        Me.colBillManually.Initialize("BillManually")
        '
        'colServicePeriod_StartPeriodDay
        '
        Me.colServicePeriod_StartPeriodDay.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colServicePeriod_StartPeriodDay.Title = "ServicePeriod_StartPeriodDay"
        Me.colServicePeriod_StartPeriodDay.Visible = False
        Me.colServicePeriod_StartPeriodDay.VisibleIndex = 20
        Me.colServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        '
        'colServicePeriod_EndPeriodDay
        '
        Me.colServicePeriod_EndPeriodDay.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colServicePeriod_EndPeriodDay.Title = "ServicePeriod_EndPeriodDay"
        Me.colServicePeriod_EndPeriodDay.Visible = False
        Me.colServicePeriod_EndPeriodDay.VisibleIndex = 21
        Me.colServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        '
        'colApplyDateDay
        '
        Me.colApplyDateDay.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colApplyDateDay.Title = "ApplyDateDay"
        Me.colApplyDateDay.Visible = False
        Me.colApplyDateDay.VisibleIndex = 17
        Me.colApplyDateDay.Initialize("ApplyDateDay")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 29
        Me.colInactive.Initialize("Inactive")
        '
        'colBillingExpires
        '
        Me.colBillingExpires.Title = "Billing Expires"
        Me.colBillingExpires.VisibleIndex = 30
        Me.colBillingExpires.Width = 117
        Me.colBillingExpires.Initialize("BillingExpires")
        '
        'colBillingExpireDate
        '
        Me.colBillingExpireDate.FormatSpecifier = "d"
        Me.colBillingExpireDate.Title = "Billing Expire Date"
        Me.colBillingExpireDate.VisibleIndex = 31
        Me.colBillingExpireDate.Width = 188
        Me.colBillingExpireDate.Initialize("BillingExpireDate")
        '
        'colAttention
        '
        Me.colAttention.Title = "Attention"
        Me.colAttention.VisibleIndex = 32
        Me.colAttention.Initialize("Attention")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 2
        Me.colItemName.Width = 302
        Me.colItemName.Initialize("ItemName")
        '
        'colDateInactive
        '
        Me.colDateInactive.Title = "DateInactive"
        Me.colDateInactive.VisibleIndex = 33
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colContract
        '
        Me.colContract.Title = "Contract"
        Me.colContract.VisibleIndex = 34
        Me.colContract.Initialize("Contract")
        '
        'colFairShare
        '
        Me.colFairShare.Title = "FairShare"
        Me.colFairShare.VisibleIndex = 35
        Me.colFairShare.Initialize("FairShare")
        '
        'colPledgeID
        '
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.VisibleIndex = 36
        Me.colPledgeID.Initialize("PledgeID")
        '
        'colBTName
        '
        Me.colBTName.Title = "BTName"
        Me.colBTName.Visible = False
        Me.colBTName.VisibleIndex = 37
        Me.colBTName.Initialize("BTName")
        '
        'colBTAddress1
        '
        Me.colBTAddress1.Title = "BTAddress1"
        Me.colBTAddress1.Visible = False
        Me.colBTAddress1.VisibleIndex = 38
        Me.colBTAddress1.Initialize("BTAddress1")
        '
        'colBTAddress2
        '
        Me.colBTAddress2.Title = "BTAddress2"
        Me.colBTAddress2.Visible = False
        Me.colBTAddress2.VisibleIndex = 39
        Me.colBTAddress2.Initialize("BTAddress2")
        '
        'colBTCity
        '
        Me.colBTCity.Title = "BTCity"
        Me.colBTCity.Visible = False
        Me.colBTCity.VisibleIndex = 40
        Me.colBTCity.Initialize("BTCity")
        '
        'colBTState
        '
        Me.colBTState.Title = "BTState"
        Me.colBTState.Visible = False
        Me.colBTState.VisibleIndex = 41
        Me.colBTState.Initialize("BTState")
        '
        'colBTZip
        '
        Me.colBTZip.Title = "BTZip"
        Me.colBTZip.Visible = False
        Me.colBTZip.VisibleIndex = 42
        Me.colBTZip.Initialize("BTZip")
        '
        'colBTZipExt
        '
        Me.colBTZipExt.Title = "BTZipExt"
        Me.colBTZipExt.Visible = False
        Me.colBTZipExt.VisibleIndex = 43
        Me.colBTZipExt.Initialize("BTZipExt")
        '
        'colSTName
        '
        Me.colSTName.Title = "STName"
        Me.colSTName.Visible = False
        Me.colSTName.VisibleIndex = 44
        Me.colSTName.Initialize("STName")
        '
        'colSTAddress1
        '
        Me.colSTAddress1.Title = "STAddress1"
        Me.colSTAddress1.Visible = False
        Me.colSTAddress1.VisibleIndex = 45
        Me.colSTAddress1.Initialize("STAddress1")
        '
        'colSTAddress2
        '
        Me.colSTAddress2.Title = "STAddress2"
        Me.colSTAddress2.Visible = False
        Me.colSTAddress2.VisibleIndex = 46
        Me.colSTAddress2.Initialize("STAddress2")
        '
        'colSTCity
        '
        Me.colSTCity.Title = "STCity"
        Me.colSTCity.Visible = False
        Me.colSTCity.VisibleIndex = 47
        Me.colSTCity.Initialize("STCity")
        '
        'colSTState
        '
        Me.colSTState.Title = "STState"
        Me.colSTState.Visible = False
        Me.colSTState.VisibleIndex = 48
        Me.colSTState.Initialize("STState")
        '
        'colSTZip
        '
        Me.colSTZip.Title = "STZip"
        Me.colSTZip.Visible = False
        Me.colSTZip.VisibleIndex = 49
        Me.colSTZip.Initialize("STZip")
        '
        'colSTZipExt
        '
        Me.colSTZipExt.Title = "STZipExt"
        Me.colSTZipExt.Visible = False
        Me.colSTZipExt.VisibleIndex = 50
        Me.colSTZipExt.Initialize("STZipExt")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem1, Me.MenuItem6, Me.MenuItem2, Me.MenuItem4, Me.MenuItem5, Me.MenuItem3, Me.MenuItem8, Me.MenuItem9})
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "Select All"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "View Selected Profiles"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "View Selected Items As A Report"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Remove Selected Items"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "View All Bill Manually Profiles"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "View All Bill Manually Items As A Report"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 6
        Me.MenuItem3.Text = "Remove All Bill Manually Items"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "Send Mass Communication To All Selected Profiles"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AnchorMonth)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AnchorDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartingYear)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItem)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quantity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnitPrice)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BasePrice)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FlatFee)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingCycle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AmountPerCycle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1YearlyAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Taxable)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Options)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceSeparately)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillManually)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriodDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriodDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDateDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingExpires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingExpireDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateInactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Contract)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FairShare)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BTZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1STZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AllowMultipleRecords)
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        Me.celldataRowTemplate1BillingID.Initialize("BillingID")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1AnchorMonth.Initialize("AnchorMonth")
        Me.celldataRowTemplate1AnchorDay.Initialize("AnchorDay")
        Me.celldataRowTemplate1StartingYear.Initialize("StartingYear")
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        Me.celldataRowTemplate1Quantity.Initialize("Quantity")
        Me.celldataRowTemplate1UnitPrice.Initialize("UnitPrice")
        Me.celldataRowTemplate1BasePrice.Initialize("BasePrice")
        Me.celldataRowTemplate1FlatFee.Initialize("FlatFee")
        Me.celldataRowTemplate1BillingCycle.Initialize("BillingCycle")
        Me.celldataRowTemplate1AmountPerCycle.Initialize("AmountPerCycle")
        Me.celldataRowTemplate1YearlyAmount.Initialize("YearlyAmount")
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        Me.celldataRowTemplate1Taxable.Initialize("Taxable")
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        Me.celldataRowTemplate1Options.Initialize("Options")
        Me.celldataRowTemplate1InvoiceSeparately.Initialize("InvoiceSeparately")
        Me.celldataRowTemplate1BillManually.Initialize("BillManually")
        Me.celldataRowTemplate1ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        Me.celldataRowTemplate1ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        Me.celldataRowTemplate1ApplyDateDay.Initialize("ApplyDateDay")
        Me.celldataRowTemplate1Inactive.Initialize("Inactive")
        Me.celldataRowTemplate1BillingExpires.Initialize("BillingExpires")
        Me.celldataRowTemplate1BillingExpireDate.Initialize("BillingExpireDate")
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        Me.celldataRowTemplate1DateInactive.Initialize("DateInactive")
        Me.celldataRowTemplate1Contract.Initialize("Contract")
        Me.celldataRowTemplate1FairShare.Initialize("FairShare")
        Me.celldataRowTemplate1PledgeID.Initialize("PledgeID")
        Me.celldataRowTemplate1BTName.Initialize("BTName")
        Me.celldataRowTemplate1BTAddress1.Initialize("BTAddress1")
        Me.celldataRowTemplate1BTAddress2.Initialize("BTAddress2")
        Me.celldataRowTemplate1BTCity.Initialize("BTCity")
        Me.celldataRowTemplate1BTState.Initialize("BTState")
        Me.celldataRowTemplate1BTZip.Initialize("BTZip")
        Me.celldataRowTemplate1BTZipExt.Initialize("BTZipExt")
        Me.celldataRowTemplate1STName.Initialize("STName")
        Me.celldataRowTemplate1STAddress1.Initialize("STAddress1")
        Me.celldataRowTemplate1STAddress2.Initialize("STAddress2")
        Me.celldataRowTemplate1STCity.Initialize("STCity")
        Me.celldataRowTemplate1STState.Initialize("STState")
        Me.celldataRowTemplate1STZip.Initialize("STZip")
        Me.celldataRowTemplate1STZipExt.Initialize("STZipExt")
        '
        'DsBillingsAndProfiles1
        '
        Me.DsBillingsAndProfiles1.DataSetName = "dsBillingsAndProfiles"
        Me.DsBillingsAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsBillingsAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnchorMonth)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AnchorDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartingYear)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quantity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnitPrice)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BasePrice)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FlatFee)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingCycle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountPerCycle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1YearlyAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Taxable)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Options)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceSeparately)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillManually)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDateDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingExpires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingExpireDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Attention)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateInactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Contract)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FairShare)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BTZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1STZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AllowMultipleRecords)
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1BillingID.Initialize("BillingID")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1AnchorMonth.Initialize("AnchorMonth")
        Me.cellColumnManagerRow1AnchorDay.Initialize("AnchorDay")
        Me.cellColumnManagerRow1StartingYear.Initialize("StartingYear")
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        Me.cellColumnManagerRow1Quantity.Initialize("Quantity")
        Me.cellColumnManagerRow1UnitPrice.Initialize("UnitPrice")
        Me.cellColumnManagerRow1BasePrice.Initialize("BasePrice")
        Me.cellColumnManagerRow1FlatFee.Initialize("FlatFee")
        Me.cellColumnManagerRow1BillingCycle.Initialize("BillingCycle")
        Me.cellColumnManagerRow1AmountPerCycle.Initialize("AmountPerCycle")
        Me.cellColumnManagerRow1YearlyAmount.Initialize("YearlyAmount")
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
        Me.cellColumnManagerRow1Taxable.Initialize("Taxable")
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        Me.cellColumnManagerRow1Options.Initialize("Options")
        Me.cellColumnManagerRow1InvoiceSeparately.Initialize("InvoiceSeparately")
        Me.cellColumnManagerRow1BillManually.Initialize("BillManually")
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        Me.cellColumnManagerRow1ApplyDateDay.Initialize("ApplyDateDay")
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        Me.cellColumnManagerRow1BillingExpires.Initialize("BillingExpires")
        Me.cellColumnManagerRow1BillingExpireDate.Initialize("BillingExpireDate")
        Me.cellColumnManagerRow1Attention.Initialize("Attention")
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        Me.cellColumnManagerRow1Contract.Initialize("Contract")
        Me.cellColumnManagerRow1FairShare.Initialize("FairShare")
        Me.cellColumnManagerRow1PledgeID.Initialize("PledgeID")
        Me.cellColumnManagerRow1BTName.Initialize("BTName")
        Me.cellColumnManagerRow1BTAddress1.Initialize("BTAddress1")
        Me.cellColumnManagerRow1BTAddress2.Initialize("BTAddress2")
        Me.cellColumnManagerRow1BTCity.Initialize("BTCity")
        Me.cellColumnManagerRow1BTState.Initialize("BTState")
        Me.cellColumnManagerRow1BTZip.Initialize("BTZip")
        Me.cellColumnManagerRow1BTZipExt.Initialize("BTZipExt")
        Me.cellColumnManagerRow1STName.Initialize("STName")
        Me.cellColumnManagerRow1STAddress1.Initialize("STAddress1")
        Me.cellColumnManagerRow1STAddress2.Initialize("STAddress2")
        Me.cellColumnManagerRow1STCity.Initialize("STCity")
        Me.cellColumnManagerRow1STState.Initialize("STState")
        Me.cellColumnManagerRow1STZip.Initialize("STZip")
        Me.cellColumnManagerRow1STZipExt.Initialize("STZipExt")
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(232, 32)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(280, 22)
        Me.ddRevenueItem.TabIndex = 102
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsRevenueItemPickList1
        '
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkIncludeManual)
        Me.GroupBox1.Controls.Add(Me.txtApplyYear)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Controls.Add(Me.txtCreationBatchNum)
        Me.GroupBox1.Controls.Add(Me.dteInvoiceDatePicker)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(736, 152)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invoice Information"
        '
        'chkIncludeManual
        '
        Me.chkIncludeManual.Checked = True
        Me.chkIncludeManual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeManual.Location = New System.Drawing.Point(16, 128)
        Me.chkIncludeManual.Name = "chkIncludeManual"
        Me.chkIncludeManual.Size = New System.Drawing.Size(608, 19)
        Me.chkIncludeManual.TabIndex = 106
        Me.chkIncludeManual.Text = "Include Manual Invoices in Duplicate Invoice Checking"
        '
        'txtApplyYear
        '
        Me.txtApplyYear.Location = New System.Drawing.Point(144, 32)
        Me.txtApplyYear.Name = "txtApplyYear"
        Me.txtApplyYear.Size = New System.Drawing.Size(100, 22)
        Me.txtApplyYear.TabIndex = 105
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(144, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "Apply Year"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(384, 16)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Memo (to be displayed on all invoices created)"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(16, 72)
        Me.txtMemo.MaxLength = 3000
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Size = New System.Drawing.Size(712, 48)
        Me.txtMemo.TabIndex = 99
        '
        'txtCreationBatchNum
        '
        Me.txtCreationBatchNum.Location = New System.Drawing.Point(576, 32)
        Me.txtCreationBatchNum.Name = "txtCreationBatchNum"
        Me.txtCreationBatchNum.ReadOnly = True
        Me.txtCreationBatchNum.Size = New System.Drawing.Size(144, 22)
        Me.txtCreationBatchNum.TabIndex = 92
        '
        'dteInvoiceDatePicker
        '
        Me.dteInvoiceDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteInvoiceDatePicker.Location = New System.Drawing.Point(16, 32)
        Me.dteInvoiceDatePicker.Name = "dteInvoiceDatePicker"
        Me.dteInvoiceDatePicker.Size = New System.Drawing.Size(120, 22)
        Me.dteInvoiceDatePicker.TabIndex = 97
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(576, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Creation Batch Number"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Invoice Date"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(728, 224)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 96
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(230, 455)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(109, 23)
        Me.cmdDone.TabIndex = 95
        Me.cmdDone.Text = "Done"
        '
        'ddAnchorMonth
        '
        Me.ddAnchorMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAnchorMonth.FormattingEnabled = True
        Me.ddAnchorMonth.Items.AddRange(New Object() {"1  - January", "2  - February", "3  - March", "4  - April", "5  - May", "6  - June", "7  - July", "8  - August", "9  - September", "10 - October", "11 - November", "12 - December"})
        Me.ddAnchorMonth.Location = New System.Drawing.Point(24, 32)
        Me.ddAnchorMonth.Name = "ddAnchorMonth"
        Me.ddAnchorMonth.Size = New System.Drawing.Size(200, 22)
        Me.ddAnchorMonth.TabIndex = 90
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(345, 455)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(109, 23)
        Me.cmdClose.TabIndex = 48
        Me.cmdClose.Text = "Close"
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGenerate.Enabled = False
        Me.cmdGenerate.Location = New System.Drawing.Point(16, 455)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(208, 23)
        Me.cmdGenerate.TabIndex = 47
        Me.cmdGenerate.Text = "Generate Selected Invoices"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 16)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Run Invoices For Month:"
        '
        'cmdPreviewInvoices
        '
        Me.cmdPreviewInvoices.Location = New System.Drawing.Point(16, 224)
        Me.cmdPreviewInvoices.Name = "cmdPreviewInvoices"
        Me.cmdPreviewInvoices.Size = New System.Drawing.Size(216, 23)
        Me.cmdPreviewInvoices.TabIndex = 42
        Me.cmdPreviewInvoices.Text = "Preview Invoices To Generate"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(232, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(256, 16)
        Me.Label20.TabIndex = 103
        Me.Label20.Text = "Run Invoices For Revenue Item:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(536, 32)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(208, 22)
        Me.txtEmail.TabIndex = 107
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(536, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(208, 16)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Email To Notify When Complete"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(768, 494)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Billing Cycle Process Checklist"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.LinkLabel2)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(736, 312)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Steps in the Billing Cycle Process"
        '
        'CheckBox4
        '
        Me.CheckBox4.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox4.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.CheckBox4.Location = New System.Drawing.Point(24, 184)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(384, 24)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "View/Print the invoices that were created by running the"
        Me.CheckBox4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'CheckBox5
        '
        Me.CheckBox5.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox5.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.CheckBox5.Location = New System.Drawing.Point(24, 232)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(664, 56)
        Me.CheckBox5.TabIndex = 6
        Me.CheckBox5.Text = resources.GetString("CheckBox5.Text")
        Me.CheckBox5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.CheckBox2.Location = New System.Drawing.Point(24, 88)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(504, 24)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Receive email notification that the auto generation routine has completed."
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'CheckBox3
        '
        Me.CheckBox3.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox3.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.CheckBox3.Location = New System.Drawing.Point(24, 136)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(416, 24)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "View the results of the auto generation routine by running the"
        Me.CheckBox3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(24, 40)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(344, 24)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Run the Auto Generate Invoices routine"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'LinkLabel1
        '
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(448, 136)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(240, 23)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Invoice Creation Log Report"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LinkLabel2
        '
        Me.LinkLabel2.DisabledLinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(408, 184)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(272, 23)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Invoices By Creation Batch Report"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'cmdtest
        '
        Me.cmdtest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdtest.Location = New System.Drawing.Point(680, 4)
        Me.cmdtest.Name = "cmdtest"
        Me.cmdtest.Size = New System.Drawing.Size(35, 23)
        Me.cmdtest.TabIndex = 106
        Me.cmdtest.Text = "Test WS"
        Me.cmdtest.Visible = False
        '
        'txtEventID
        '
        Me.txtEventID.Location = New System.Drawing.Point(408, 0)
        Me.txtEventID.Name = "txtEventID"
        Me.txtEventID.ReadOnly = True
        Me.txtEventID.Size = New System.Drawing.Size(128, 22)
        Me.txtEventID.TabIndex = 54
        Me.txtEventID.Visible = False
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 16)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "AUTO GENERATE INVOICES:"
        '
        'daBillingsAndProfiles
        '
        Me.daBillingsAndProfiles.SelectCommand = Me.SqlSelectCommand1
        Me.daBillingsAndProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Billing", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("BillingID", "BillingID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("AnchorMonth", "AnchorMonth"), New System.Data.Common.DataColumnMapping("AnchorDay", "AnchorDay"), New System.Data.Common.DataColumnMapping("StartingYear", "StartingYear"), New System.Data.Common.DataColumnMapping("RevenueItem", "RevenueItem"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("BillingCycle", "BillingCycle"), New System.Data.Common.DataColumnMapping("AmountPerCycle", "AmountPerCycle"), New System.Data.Common.DataColumnMapping("YearlyAmount", "YearlyAmount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("Attention", "Attention"), New System.Data.Common.DataColumnMapping("InvoiceSeparately", "InvoiceSeparately"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriodDay", "ServicePeriod_StartPeriodDay"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriodDay", "ServicePeriod_EndPeriodDay"), New System.Data.Common.DataColumnMapping("ApplyDateDay", "ApplyDateDay"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("BillingExpires", "BillingExpires"), New System.Data.Common.DataColumnMapping("BillingExpireDate", "BillingExpireDate"), New System.Data.Common.DataColumnMapping("Contract", "Contract"), New System.Data.Common.DataColumnMapping("FairShare", "FairShare"), New System.Data.Common.DataColumnMapping("PledgeID", "PledgeID"), New System.Data.Common.DataColumnMapping("BTName", "BTName"), New System.Data.Common.DataColumnMapping("BTAddress1", "BTAddress1"), New System.Data.Common.DataColumnMapping("BTAddress2", "BTAddress2"), New System.Data.Common.DataColumnMapping("BTCity", "BTCity"), New System.Data.Common.DataColumnMapping("BTState", "BTState"), New System.Data.Common.DataColumnMapping("BTZip", "BTZip"), New System.Data.Common.DataColumnMapping("BTZipExt", "BTZipExt"), New System.Data.Common.DataColumnMapping("STName", "STName"), New System.Data.Common.DataColumnMapping("STAddress1", "STAddress1"), New System.Data.Common.DataColumnMapping("STAddress2", "STAddress2"), New System.Data.Common.DataColumnMapping("STCity", "STCity"), New System.Data.Common.DataColumnMapping("STState", "STState"), New System.Data.Common.DataColumnMapping("STZip", "STZip"), New System.Data.Common.DataColumnMapping("STZipExt", "STZipExt")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'dsBillManually
        '
        Me.dsBillManually.DataSetName = "NewDataSet"
        Me.dsBillManually.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsBillManually.Tables.AddRange(New System.Data.DataTable() {Me.Tab})
        '
        'Tab
        '
        Me.Tab.TableName = "Table1"
        '
        'DsBillManually1
        '
        Me.DsBillManually1.DataSetName = "dsBillingsAndProfiles"
        Me.DsBillManually1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsBillManually1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dsAutoInvoiceGeneration1
        '
        Me.dsAutoInvoiceGeneration1.DataSetName = "dsBillingsAndProfiles"
        Me.dsAutoInvoiceGeneration1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsAutoInvoiceGeneration1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daRevenueItemPickList
        '
        Me.daRevenueItemPickList.DeleteCommand = Me.SqlCommand2
        Me.daRevenueItemPickList.InsertCommand = Me.SqlCommand3
        Me.daRevenueItemPickList.SelectCommand = Me.SqlCommand4
        Me.daRevenueItemPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        Me.daRevenueItemPickList.UpdateCommand = Me.SqlCommand5
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "DELETE FROM RevenueItems WHERE (ItemNum = @Original_ItemNum) AND (ItemName = @Ori" & _
    "ginal_ItemName OR @Original_ItemName IS NULL AND ItemName IS NULL)"
        Me.SqlCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlCommand3
        '
        Me.SqlCommand3.CommandText = "INSERT INTO RevenueItems(ItemName) VALUES (@ItemName); SELECT ItemNum, ItemName F" & _
    "ROM RevenueItems WHERE (ItemNum = @@IDENTITY)"
        Me.SqlCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName")})
        '
        'SqlCommand4
        '
        Me.SqlCommand4.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlCommand4.Connection = Me.SqlConnection1
        '
        'SqlCommand5
        '
        Me.SqlCommand5.CommandText = resources.GetString("SqlCommand5.CommandText")
        Me.SqlCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName"), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum")})
        '
        'colAllowMultipleRecords
        '
        Me.colAllowMultipleRecords.Title = "AllowMultipleRecords"
        Me.colAllowMultipleRecords.VisibleIndex = 51
        Me.colAllowMultipleRecords.Initialize("AllowMultipleRecords")
        '
        'cellColumnManagerRow1AllowMultipleRecords
        '
        Me.cellColumnManagerRow1AllowMultipleRecords.Initialize("AllowMultipleRecords")
        '
        'celldataRowTemplate1AllowMultipleRecords
        '
        Me.celldataRowTemplate1AllowMultipleRecords.Initialize("AllowMultipleRecords")
        '
        'frmInvoicesAutoGenerate
        '
        Me.ClientSize = New System.Drawing.Size(772, 553)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdtest)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtEventID)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmInvoicesAutoGenerate"
        Me.Text = "Auto Generate Invoices"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgInvoicesToCreate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBillingsAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dsBillManually, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBillManually1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAutoInvoiceGeneration1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
