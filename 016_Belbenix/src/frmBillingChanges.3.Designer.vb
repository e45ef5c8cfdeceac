Partial Class frmBillingChanges
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBillingChanges))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpBillingChanges = New System.Windows.Forms.GroupBox()
        Me.tblBillingAmountChangesMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlBillingAmountChanges = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.rdUseDefault = New System.Windows.Forms.RadioButton()
        Me.rdUnitPrice = New System.Windows.Forms.RadioButton()
        Me.rdFlatFee = New System.Windows.Forms.RadioButton()
        Me.rdBasePrice = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPercent = New System.Windows.Forms.TextBox()
        Me.chkARC = New System.Windows.Forms.CheckBox()
        Me.chkRound = New System.Windows.Forms.CheckBox()
        Me.txtFixedAmount = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.tblBillingAmountChangesRight = New System.Windows.Forms.TableLayoutPanel()
        Me.tblNotes = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.tblChangeRevenueItem = New System.Windows.Forms.TableLayoutPanel()
        Me.lblChangeRevenueItem = New System.Windows.Forms.Label()
        Me.ddRevenueItems = New System.Windows.Forms.ComboBox()
        Me.lblRevenueItemsNoneSelected = New System.Windows.Forms.Label()
        Me.cbInactivateBillings = New System.Windows.Forms.CheckBox()
        Me.cmdSelectBillings = New System.Windows.Forms.Button()
        Me.daBillingSelector = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.cmdRun = New System.Windows.Forms.Button()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgBillingItems = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.DsBillingSelector1 = New Belbenix.dsBillingSelector()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.Column1 = New Xceed.Grid.Column()
        Me.Column2 = New Xceed.Grid.Column()
        Me.Column3 = New Xceed.Grid.Column()
        Me.Column4 = New Xceed.Grid.Column()
        Me.Column5 = New Xceed.Grid.Column()
        Me.Column6 = New Xceed.Grid.Column()
        Me.NewAnchorDay = New Xceed.Grid.Column()
        Me.NewAnchorMonth = New Xceed.Grid.Column()
        Me.NewStartYear = New Xceed.Grid.Column()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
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
        Me.colAttention = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceSeparately = New Xceed.Grid.DataBoundColumn()
        Me.colBillManually = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriodDay = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriodDay = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDateDay = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colBillingExpires = New Xceed.Grid.DataBoundColumn()
        Me.colBillingExpireDate = New Xceed.Grid.DataBoundColumn()
        Me.colContract = New Xceed.Grid.DataBoundColumn()
        Me.colFairShare = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1Column1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Column6 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NewAnchorMonth = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NewAnchorDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NewStartYear = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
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
        Me.celldataRowTemplate1Attention = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceSeparately = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillManually = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_StartPeriodDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_EndPeriodDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDateDay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingExpires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingExpireDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Contract = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FairShare = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Column1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Column6 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NewAnchorMonth = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NewAnchorDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NewStartYear = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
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
        Me.cellColumnManagerRow1Attention = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceSeparately = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillManually = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDateDay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingExpires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingExpireDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Contract = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FairShare = New Xceed.Grid.ColumnManagerCell()
        Me.cellNewAmountPerCycle = New Xceed.Grid.DataCell()
        Me.cellNewUnitPrice = New Xceed.Grid.DataCell()
        Me.cellNewBasePrice = New Xceed.Grid.DataCell()
        Me.cellNewFlatFee = New Xceed.Grid.DataCell()
        Me.cellNewQuantity = New Xceed.Grid.DataCell()
        Me.cellNewYearlyAmount = New Xceed.Grid.DataCell()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblBillingGridTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbAnchorMonth = New System.Windows.Forms.ComboBox()
        Me.cbAnchorDate = New System.Windows.Forms.ComboBox()
        Me.lblSpacer = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbStartYear = New System.Windows.Forms.ComboBox()
        Me.grpBillingChanges.SuspendLayout()
        Me.tblBillingAmountChangesMain.SuspendLayout()
        Me.pnlBillingAmountChanges.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tblBillingAmountChangesRight.SuspendLayout()
        Me.tblNotes.SuspendLayout()
        Me.tblChangeRevenueItem.SuspendLayout()
        CType(Me.dgBillingItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBillingSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblMain.SuspendLayout()
        Me.tblBillingGridTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "BILLING AUTO INCREASE/DECREASE"
        '
        'grpBillingChanges
        '
        Me.grpBillingChanges.AutoSize = True
        Me.grpBillingChanges.Controls.Add(Me.tblBillingAmountChangesMain)
        Me.grpBillingChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpBillingChanges.Enabled = False
        Me.grpBillingChanges.Location = New System.Drawing.Point(3, 55)
        Me.grpBillingChanges.Name = "grpBillingChanges"
        Me.grpBillingChanges.Size = New System.Drawing.Size(736, 205)
        Me.grpBillingChanges.TabIndex = 2
        Me.grpBillingChanges.TabStop = False
        Me.grpBillingChanges.Text = "Billing Amount Changes"
        '
        'tblBillingAmountChangesMain
        '
        Me.tblBillingAmountChangesMain.AutoSize = True
        Me.tblBillingAmountChangesMain.ColumnCount = 2
        Me.tblBillingAmountChangesMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblBillingAmountChangesMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBillingAmountChangesMain.Controls.Add(Me.pnlBillingAmountChanges, 0, 1)
        Me.tblBillingAmountChangesMain.Controls.Add(Me.tblBillingAmountChangesRight, 1, 0)
        Me.tblBillingAmountChangesMain.Controls.Add(Me.cbInactivateBillings, 0, 0)
        Me.tblBillingAmountChangesMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBillingAmountChangesMain.Location = New System.Drawing.Point(3, 18)
        Me.tblBillingAmountChangesMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblBillingAmountChangesMain.Name = "tblBillingAmountChangesMain"
        Me.tblBillingAmountChangesMain.RowCount = 2
        Me.tblBillingAmountChangesMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblBillingAmountChangesMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBillingAmountChangesMain.Size = New System.Drawing.Size(730, 184)
        Me.tblBillingAmountChangesMain.TabIndex = 149
        '
        'pnlBillingAmountChanges
        '
        Me.pnlBillingAmountChanges.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlBillingAmountChanges.Controls.Add(Me.Panel1)
        Me.pnlBillingAmountChanges.Controls.Add(Me.Panel2)
        Me.pnlBillingAmountChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBillingAmountChanges.Location = New System.Drawing.Point(0, 30)
        Me.pnlBillingAmountChanges.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBillingAmountChanges.Name = "pnlBillingAmountChanges"
        Me.pnlBillingAmountChanges.Size = New System.Drawing.Size(270, 154)
        Me.pnlBillingAmountChanges.TabIndex = 148
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cbStartYear)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cbAnchorDate)
        Me.Panel1.Controls.Add(Me.cbAnchorMonth)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtQuantity)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtPercent)
        Me.Panel1.Controls.Add(Me.chkARC)
        Me.Panel1.Controls.Add(Me.chkRound)
        Me.Panel1.Controls.Add(Me.txtFixedAmount)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 125)
        Me.Panel1.TabIndex = 147
        '
        'cbAnchorDate
        '
        Me.cbAnchorDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnchorDate.FormattingEnabled = True
        Me.cbAnchorDate.Location = New System.Drawing.Point(114, 160)
        Me.cbAnchorDate.Name = "cbAnchorDate"
        Me.cbAnchorDate.Size = New System.Drawing.Size(121, 22)
        Me.cbAnchorDate.TabIndex = 160
        '
        'cbAnchorMonth
        '
        Me.cbAnchorMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnchorMonth.FormattingEnabled = True
        Me.cbAnchorMonth.Location = New System.Drawing.Point(114, 135)
        Me.cbAnchorMonth.Name = "cbAnchorMonth"
        Me.cbAnchorMonth.Size = New System.Drawing.Size(121, 22)
        Me.cbAnchorMonth.TabIndex = 159
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "Anchor Date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 210)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(247, 141)
        Me.GroupBox1.TabIndex = 157
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pricing Options"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.rdUseDefault)
        Me.FlowLayoutPanel1.Controls.Add(Me.rdUnitPrice)
        Me.FlowLayoutPanel1.Controls.Add(Me.rdFlatFee)
        Me.FlowLayoutPanel1.Controls.Add(Me.rdBasePrice)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSpacer)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 18)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(241, 120)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'rdUseDefault
        '
        Me.rdUseDefault.AutoSize = True
        Me.rdUseDefault.Checked = True
        Me.rdUseDefault.Location = New System.Drawing.Point(3, 3)
        Me.rdUseDefault.Name = "rdUseDefault"
        Me.rdUseDefault.Size = New System.Drawing.Size(98, 18)
        Me.rdUseDefault.TabIndex = 0
        Me.rdUseDefault.TabStop = True
        Me.rdUseDefault.Text = "Use Default"
        Me.rdUseDefault.UseVisualStyleBackColor = True
        '
        'rdUnitPrice
        '
        Me.rdUnitPrice.AutoSize = True
        Me.rdUnitPrice.Location = New System.Drawing.Point(3, 27)
        Me.rdUnitPrice.Name = "rdUnitPrice"
        Me.rdUnitPrice.Size = New System.Drawing.Size(84, 18)
        Me.rdUnitPrice.TabIndex = 1
        Me.rdUnitPrice.TabStop = True
        Me.rdUnitPrice.Text = "Unit Price"
        Me.rdUnitPrice.UseVisualStyleBackColor = True
        '
        'rdFlatFee
        '
        Me.rdFlatFee.AutoSize = True
        Me.rdFlatFee.Location = New System.Drawing.Point(3, 51)
        Me.rdFlatFee.Name = "rdFlatFee"
        Me.rdFlatFee.Size = New System.Drawing.Size(75, 18)
        Me.rdFlatFee.TabIndex = 2
        Me.rdFlatFee.TabStop = True
        Me.rdFlatFee.Text = "Flat Fee"
        Me.rdFlatFee.UseVisualStyleBackColor = True
        '
        'rdBasePrice
        '
        Me.rdBasePrice.AutoSize = True
        Me.rdBasePrice.Location = New System.Drawing.Point(3, 75)
        Me.rdBasePrice.Margin = New System.Windows.Forms.Padding(3, 3, 3, 8)
        Me.rdBasePrice.Name = "rdBasePrice"
        Me.rdBasePrice.Size = New System.Drawing.Size(90, 18)
        Me.rdBasePrice.TabIndex = 3
        Me.rdBasePrice.TabStop = True
        Me.rdBasePrice.Text = "Base Price"
        Me.rdBasePrice.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 23)
        Me.Label8.TabIndex = 151
        Me.Label8.Text = "Anchor Month"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 149
        Me.Label6.Text = "Quantity"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(124, 25)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(108, 22)
        Me.txtQuantity.TabIndex = 148
        Me.txtQuantity.Text = "0"
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fixed Amount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Percentage"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPercent
        '
        Me.txtPercent.Location = New System.Drawing.Point(124, 51)
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.Size = New System.Drawing.Size(108, 22)
        Me.txtPercent.TabIndex = 2
        Me.txtPercent.Text = "0"
        Me.txtPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkARC
        '
        Me.chkARC.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkARC.Location = New System.Drawing.Point(3, 79)
        Me.chkARC.Name = "chkARC"
        Me.chkARC.Size = New System.Drawing.Size(140, 24)
        Me.chkARC.TabIndex = 146
        Me.chkARC.Text = "Use ARC Amount"
        '
        'chkRound
        '
        Me.chkRound.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRound.Checked = True
        Me.chkRound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRound.Location = New System.Drawing.Point(3, 110)
        Me.chkRound.Name = "chkRound"
        Me.chkRound.Size = New System.Drawing.Size(232, 22)
        Me.chkRound.TabIndex = 145
        Me.chkRound.Text = "Round To Nearest Whole Dollar"
        '
        'txtFixedAmount
        '
        Me.txtFixedAmount.Location = New System.Drawing.Point(124, 0)
        Me.txtFixedAmount.Name = "txtFixedAmount"
        Me.txtFixedAmount.Size = New System.Drawing.Size(108, 22)
        Me.txtFixedAmount.TabIndex = 0
        Me.txtFixedAmount.Text = "0.00"
        Me.txtFixedAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.cmdPreview)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(270, 29)
        Me.Panel2.TabIndex = 148
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(6, 3)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(214, 23)
        Me.cmdPreview.TabIndex = 144
        Me.cmdPreview.Text = "Preview Changes"
        '
        'tblBillingAmountChangesRight
        '
        Me.tblBillingAmountChangesRight.AutoSize = True
        Me.tblBillingAmountChangesRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblBillingAmountChangesRight.ColumnCount = 1
        Me.tblBillingAmountChangesRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblBillingAmountChangesRight.Controls.Add(Me.tblNotes, 0, 1)
        Me.tblBillingAmountChangesRight.Controls.Add(Me.tblChangeRevenueItem, 0, 0)
        Me.tblBillingAmountChangesRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBillingAmountChangesRight.Location = New System.Drawing.Point(270, 0)
        Me.tblBillingAmountChangesRight.Margin = New System.Windows.Forms.Padding(0)
        Me.tblBillingAmountChangesRight.Name = "tblBillingAmountChangesRight"
        Me.tblBillingAmountChangesRight.RowCount = 2
        Me.tblBillingAmountChangesMain.SetRowSpan(Me.tblBillingAmountChangesRight, 2)
        Me.tblBillingAmountChangesRight.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblBillingAmountChangesRight.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblBillingAmountChangesRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblBillingAmountChangesRight.Size = New System.Drawing.Size(460, 184)
        Me.tblBillingAmountChangesRight.TabIndex = 149
        '
        'tblNotes
        '
        Me.tblNotes.AutoSize = True
        Me.tblNotes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblNotes.ColumnCount = 1
        Me.tblNotes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblNotes.Controls.Add(Me.Label4, 0, 0)
        Me.tblNotes.Controls.Add(Me.txtNotes, 0, 1)
        Me.tblNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblNotes.Location = New System.Drawing.Point(0, 41)
        Me.tblNotes.Margin = New System.Windows.Forms.Padding(0)
        Me.tblNotes.Name = "tblNotes"
        Me.tblNotes.RowCount = 2
        Me.tblNotes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblNotes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblNotes.Size = New System.Drawing.Size(470, 143)
        Me.tblNotes.TabIndex = 150
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(464, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AcceptsTab = True
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(0, 14)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(0, 0, 0, 12)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(470, 117)
        Me.txtNotes.TabIndex = 3
        '
        'tblChangeRevenueItem
        '
        Me.tblChangeRevenueItem.AutoSize = True
        Me.tblChangeRevenueItem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblChangeRevenueItem.ColumnCount = 2
        Me.tblChangeRevenueItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblChangeRevenueItem.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblChangeRevenueItem.Controls.Add(Me.lblChangeRevenueItem, 0, 0)
        Me.tblChangeRevenueItem.Controls.Add(Me.ddRevenueItems, 1, 0)
        Me.tblChangeRevenueItem.Controls.Add(Me.lblRevenueItemsNoneSelected, 0, 1)
        Me.tblChangeRevenueItem.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblChangeRevenueItem.Location = New System.Drawing.Point(0, 0)
        Me.tblChangeRevenueItem.Margin = New System.Windows.Forms.Padding(0)
        Me.tblChangeRevenueItem.Name = "tblChangeRevenueItem"
        Me.tblChangeRevenueItem.RowCount = 2
        Me.tblChangeRevenueItem.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblChangeRevenueItem.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblChangeRevenueItem.Size = New System.Drawing.Size(470, 41)
        Me.tblChangeRevenueItem.TabIndex = 147
        '
        'lblChangeRevenueItem
        '
        Me.lblChangeRevenueItem.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblChangeRevenueItem.AutoSize = True
        Me.lblChangeRevenueItem.Location = New System.Drawing.Point(3, 7)
        Me.lblChangeRevenueItem.Name = "lblChangeRevenueItem"
        Me.lblChangeRevenueItem.Size = New System.Drawing.Size(268, 14)
        Me.lblChangeRevenueItem.TabIndex = 0
        Me.lblChangeRevenueItem.Text = "Change Billing Revenue Item to Selected:"
        '
        'ddRevenueItems
        '
        Me.ddRevenueItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.ddRevenueItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItems.FormattingEnabled = True
        Me.ddRevenueItems.Location = New System.Drawing.Point(277, 3)
        Me.ddRevenueItems.Name = "ddRevenueItems"
        Me.ddRevenueItems.Size = New System.Drawing.Size(190, 22)
        Me.ddRevenueItems.TabIndex = 1
        '
        'lblRevenueItemsNoneSelected
        '
        Me.lblRevenueItemsNoneSelected.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRevenueItemsNoneSelected.AutoSize = True
        Me.tblChangeRevenueItem.SetColumnSpan(Me.lblRevenueItemsNoneSelected, 2)
        Me.lblRevenueItemsNoneSelected.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevenueItemsNoneSelected.Location = New System.Drawing.Point(147, 28)
        Me.lblRevenueItemsNoneSelected.Name = "lblRevenueItemsNoneSelected"
        Me.lblRevenueItemsNoneSelected.Size = New System.Drawing.Size(320, 13)
        Me.lblRevenueItemsNoneSelected.TabIndex = 2
        Me.lblRevenueItemsNoneSelected.Text = "(If none selected, revenue item will remain the same.)"
        '
        'cbInactivateBillings
        '
        Me.cbInactivateBillings.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbInactivateBillings.Location = New System.Drawing.Point(3, 3)
        Me.cbInactivateBillings.Name = "cbInactivateBillings"
        Me.cbInactivateBillings.Size = New System.Drawing.Size(140, 24)
        Me.cbInactivateBillings.TabIndex = 150
        Me.cbInactivateBillings.Text = "Inactivate Billings"
        Me.cbInactivateBillings.UseVisualStyleBackColor = True
        '
        'cmdSelectBillings
        '
        Me.cmdSelectBillings.Location = New System.Drawing.Point(3, 26)
        Me.cmdSelectBillings.Name = "cmdSelectBillings"
        Me.cmdSelectBillings.Size = New System.Drawing.Size(160, 23)
        Me.cmdSelectBillings.TabIndex = 5
        Me.cmdSelectBillings.Text = "Select Billing Items..."
        '
        'daBillingSelector
        '
        Me.daBillingSelector.SelectCommand = Me.SqlSelectCommand1
        Me.daBillingSelector.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Billing", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("BillingID", "BillingID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("AnchorMonth", "AnchorMonth"), New System.Data.Common.DataColumnMapping("AnchorDay", "AnchorDay"), New System.Data.Common.DataColumnMapping("StartingYear", "StartingYear"), New System.Data.Common.DataColumnMapping("RevenueItem", "RevenueItem"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("BillingCycle", "BillingCycle"), New System.Data.Common.DataColumnMapping("AmountPerCycle", "AmountPerCycle"), New System.Data.Common.DataColumnMapping("YearlyAmount", "YearlyAmount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("Attention", "Attention"), New System.Data.Common.DataColumnMapping("InvoiceSeparately", "InvoiceSeparately"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriodDay", "ServicePeriod_StartPeriodDay"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriodDay", "ServicePeriod_EndPeriodDay"), New System.Data.Common.DataColumnMapping("ApplyDateDay", "ApplyDateDay"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("BillingExpires", "BillingExpires"), New System.Data.Common.DataColumnMapping("BillingExpireDate", "BillingExpireDate"), New System.Data.Common.DataColumnMapping("Contract", "Contract"), New System.Data.Common.DataColumnMapping("FairShare", "FairShare")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Remove Selected Billing Items"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Remove Billing Items Without Any Changes"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "View Profile"
        '
        'cmdRun
        '
        Me.cmdRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRun.Enabled = False
        Me.cmdRun.Location = New System.Drawing.Point(3, 486)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.Size = New System.Drawing.Size(352, 23)
        Me.cmdRun.TabIndex = 143
        Me.cmdRun.Text = "Run Auto Increase/Decrease"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(715, 0)
        Me.cmdExcelExport.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 144
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 6)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 6, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 16)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "Projected Billing Changes"
        '
        'dgBillingItems
        '
        Me.dgBillingItems.Columns.Add(Me.Column1)
        Me.dgBillingItems.Columns.Add(Me.Column2)
        Me.dgBillingItems.Columns.Add(Me.Column3)
        Me.dgBillingItems.Columns.Add(Me.Column4)
        Me.dgBillingItems.Columns.Add(Me.Column5)
        Me.dgBillingItems.Columns.Add(Me.Column6)
        Me.dgBillingItems.Columns.Add(Me.NewAnchorDay)
        Me.dgBillingItems.Columns.Add(Me.NewAnchorMonth)
        Me.dgBillingItems.Columns.Add(Me.NewStartYear)
        Me.dgBillingItems.Columns.Add(Me.colASF)
        Me.dgBillingItems.Columns.Add(Me.colItemName)
        Me.dgBillingItems.Columns.Add(Me.colBillingID)
        Me.dgBillingItems.Columns.Add(Me.colProfileID)
        Me.dgBillingItems.Columns.Add(Me.colAnchorMonth)
        Me.dgBillingItems.Columns.Add(Me.colAnchorDay)
        Me.dgBillingItems.Columns.Add(Me.colStartingYear)
        Me.dgBillingItems.Columns.Add(Me.colRevenueItem)
        Me.dgBillingItems.Columns.Add(Me.colItemNum)
        Me.dgBillingItems.Columns.Add(Me.colQuantity)
        Me.dgBillingItems.Columns.Add(Me.colUnitPrice)
        Me.dgBillingItems.Columns.Add(Me.colBasePrice)
        Me.dgBillingItems.Columns.Add(Me.colFlatFee)
        Me.dgBillingItems.Columns.Add(Me.colBillingCycle)
        Me.dgBillingItems.Columns.Add(Me.colAmountPerCycle)
        Me.dgBillingItems.Columns.Add(Me.colYearlyAmount)
        Me.dgBillingItems.Columns.Add(Me.colNotes)
        Me.dgBillingItems.Columns.Add(Me.colDateCreated)
        Me.dgBillingItems.Columns.Add(Me.colDateChanged)
        Me.dgBillingItems.Columns.Add(Me.colChangedBy)
        Me.dgBillingItems.Columns.Add(Me.colSoldBy)
        Me.dgBillingItems.Columns.Add(Me.colTaxable)
        Me.dgBillingItems.Columns.Add(Me.colDescr)
        Me.dgBillingItems.Columns.Add(Me.colOptions)
        Me.dgBillingItems.Columns.Add(Me.colAttention)
        Me.dgBillingItems.Columns.Add(Me.colInvoiceSeparately)
        Me.dgBillingItems.Columns.Add(Me.colBillManually)
        Me.dgBillingItems.Columns.Add(Me.colServicePeriod_StartPeriodDay)
        Me.dgBillingItems.Columns.Add(Me.colServicePeriod_EndPeriodDay)
        Me.dgBillingItems.Columns.Add(Me.colApplyDateDay)
        Me.dgBillingItems.Columns.Add(Me.colInactive)
        Me.dgBillingItems.Columns.Add(Me.colDateInactive)
        Me.dgBillingItems.Columns.Add(Me.colBillingExpires)
        Me.dgBillingItems.Columns.Add(Me.colBillingExpireDate)
        Me.dgBillingItems.Columns.Add(Me.colContract)
        Me.dgBillingItems.Columns.Add(Me.colFairShare)
        Me.dgBillingItems.ContextMenu = Me.ContextMenu1
        Me.dgBillingItems.DataMember = "Billing"
        Me.dgBillingItems.DataRowTemplate = Me.dataRowTemplate1
        Me.dgBillingItems.DataSource = Me.DsBillingSelector1
        Me.dgBillingItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgBillingItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgBillingItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgBillingItems.Location = New System.Drawing.Point(3, 289)
        Me.dgBillingItems.Name = "dgBillingItems"
        Me.dgBillingItems.ReadOnly = True
        Me.dgBillingItems.Size = New System.Drawing.Size(736, 191)
        Me.dgBillingItems.TabIndex = 142
        '
        'DsBillingSelector1
        '
        Me.DsBillingSelector1.DataSetName = "dsBillingSelector"
        Me.DsBillingSelector1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsBillingSelector1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'Column1
        '
        Me.Column1.FormatSpecifier = "c"
        Me.Column1.ReadOnly = True
        Me.Column1.SortDirection = Xceed.Grid.SortDirection.None
        Me.Column1.Title = "New Amount Per Cycle"
        Me.Column1.VisibleIndex = 2
        Me.Column1.Width = 151
        Me.Column1.Initialize("NewAmountPerCycle", GetType(Double))
        '
        'Column2
        '
        Me.Column2.FormatSpecifier = "c"
        Me.Column2.ReadOnly = False
        Me.Column2.Title = "New Unit Price"
        Me.Column2.VisibleIndex = 4
        Me.Column2.Width = 145
        Me.Column2.Initialize("NewUnitPrice", GetType(Double))
        '
        'Column3
        '
        Me.Column3.FormatSpecifier = "c"
        Me.Column3.ReadOnly = False
        Me.Column3.Title = "New Base Price"
        Me.Column3.VisibleIndex = 6
        Me.Column3.Width = 122
        Me.Column3.Initialize("NewBasePrice", GetType(Double))
        '
        'Column4
        '
        Me.Column4.FormatSpecifier = "c"
        Me.Column4.ReadOnly = False
        Me.Column4.Title = "New Flat Fee"
        Me.Column4.VisibleIndex = 7
        Me.Column4.Width = 126
        Me.Column4.Initialize("NewFlatFee", GetType(Double))
        '
        'Column5
        '
        Me.Column5.ReadOnly = False
        Me.Column5.Title = "New Quantity"
        Me.Column5.VisibleIndex = 5
        Me.Column5.Width = 145
        Me.Column5.Initialize("NewQuantity", GetType(Double))
        '
        'Column6
        '
        Me.Column6.FormatSpecifier = "c"
        Me.Column6.Title = "New Yearly Amount"
        Me.Column6.VisibleIndex = 8
        Me.Column6.Width = 158
        Me.Column6.Initialize("NewYearlyAmount", GetType(Double))
        '
        'NewAnchorMonth
        '
        Me.NewAnchorMonth.Title = "New Anchor Month"
        Me.NewAnchorMonth.VisibleIndex = 8
        Me.NewAnchorMonth.Width = 158
        Me.NewAnchorMonth.Initialize("NewAnchorMonth", GetType(Integer))
        '
        'NewAnchorDay
        '
        Me.NewAnchorDay.Title = "New Anchor Date"
        Me.NewAnchorDay.VisibleIndex = 8
        Me.NewAnchorDay.Width = 158
        Me.NewAnchorDay.Initialize("NewAnchorDay", GetType(Integer))
        '
        'NewStartYear
        '
        Me.NewStartYear.Title = "New Start Year"
        Me.NewStartYear.VisibleIndex = 8
        Me.NewStartYear.Width = 158
        Me.NewStartYear.Initialize("NewStartYear", GetType(Integer))
        '
        'colASF
        '
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 229
        Me.colASF.Initialize("ASF")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 1
        Me.colItemName.Width = 168
        Me.colItemName.Initialize("ItemName")
        '
        'colBillingID
        '
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.VisibleIndex = 9
        Me.colBillingID.Initialize("BillingID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 10
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAnchorMonth
        '
        Me.colAnchorMonth.Title = "Anchor Month"
        Me.colAnchorMonth.VisibleIndex = 11
        Me.colAnchorMonth.Initialize("AnchorMonth")
        '
        'colAnchorDay
        '
        Me.colAnchorDay.Title = "Anchor Day"
        Me.colAnchorDay.VisibleIndex = 12
        Me.colAnchorDay.Initialize("AnchorDay")
        '
        'colStartingYear
        '
        Me.colStartingYear.Title = "Starting Year"
        Me.colStartingYear.VisibleIndex = 13
        Me.colStartingYear.Initialize("StartingYear")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "RevenueItem"
        Me.colRevenueItem.Visible = False
        Me.colRevenueItem.VisibleIndex = 14
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Item Num"
        Me.colItemNum.VisibleIndex = 15
        Me.colItemNum.Initialize("ItemNum")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 16
        Me.colQuantity.Initialize("Quantity")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FormatSpecifier = "c"
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 17
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colBasePrice
        '
        Me.colBasePrice.FormatSpecifier = "c"
        Me.colBasePrice.Title = "Base Price"
        Me.colBasePrice.VisibleIndex = 18
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.FormatSpecifier = "c"
        Me.colFlatFee.Title = "Flat Fee"
        Me.colFlatFee.VisibleIndex = 19
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colBillingCycle
        '
        Me.colBillingCycle.Title = "Billing Cycle"
        Me.colBillingCycle.VisibleIndex = 20
        Me.colBillingCycle.Width = 180
        Me.colBillingCycle.Initialize("BillingCycle")
        '
        'colAmountPerCycle
        '
        Me.colAmountPerCycle.FormatSpecifier = "c"
        Me.colAmountPerCycle.Title = "Amount Per Cycle"
        Me.colAmountPerCycle.VisibleIndex = 3
        Me.colAmountPerCycle.Width = 139
        Me.colAmountPerCycle.Initialize("AmountPerCycle")
        '
        'colYearlyAmount
        '
        Me.colYearlyAmount.Title = "Yearly Amount"
        Me.colYearlyAmount.VisibleIndex = 21
        Me.colYearlyAmount.Width = 156
        Me.colYearlyAmount.Initialize("YearlyAmount")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 22
        Me.colNotes.Width = 259
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 23
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 24
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 25
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 26
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 27
        Me.colTaxable.Initialize("Taxable")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 28
        Me.colDescr.Width = 282
        Me.colDescr.Initialize("Descr")
        '
        'colOptions
        '
        Me.colOptions.Title = "Options"
        Me.colOptions.VisibleIndex = 29
        Me.colOptions.Width = 296
        Me.colOptions.Initialize("Options")
        '
        'colAttention
        '
        Me.colAttention.Title = "Attention"
        Me.colAttention.VisibleIndex = 30
        Me.colAttention.Initialize("Attention")
        '
        'colInvoiceSeparately
        '
        Me.colInvoiceSeparately.Title = "Invoice Separately"
        Me.colInvoiceSeparately.VisibleIndex = 31
        Me.colInvoiceSeparately.Width = 186
        Me.colInvoiceSeparately.Initialize("InvoiceSeparately")
        '
        'colBillManually
        '
        Me.colBillManually.Title = "Bill Manually"
        Me.colBillManually.VisibleIndex = 32
        Me.colBillManually.Initialize("BillManually")
        '
        'colServicePeriod_StartPeriodDay
        '
        Me.colServicePeriod_StartPeriodDay.Title = "Service Period Start Period Day"
        Me.colServicePeriod_StartPeriodDay.VisibleIndex = 33
        Me.colServicePeriod_StartPeriodDay.Width = 232
        Me.colServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        '
        'colServicePeriod_EndPeriodDay
        '
        Me.colServicePeriod_EndPeriodDay.Title = "Service Period End Period Day"
        Me.colServicePeriod_EndPeriodDay.VisibleIndex = 34
        Me.colServicePeriod_EndPeriodDay.Width = 263
        Me.colServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        '
        'colApplyDateDay
        '
        Me.colApplyDateDay.Title = "Apply Date Day"
        Me.colApplyDateDay.VisibleIndex = 35
        Me.colApplyDateDay.Initialize("ApplyDateDay")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 36
        Me.colInactive.Initialize("Inactive")
        '
        'colDateInactive
        '
        Me.colDateInactive.FormatSpecifier = "d"
        Me.colDateInactive.Title = "Date Inactive"
        Me.colDateInactive.VisibleIndex = 37
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colBillingExpires
        '
        Me.colBillingExpires.Title = "Billing Expires"
        Me.colBillingExpires.VisibleIndex = 38
        Me.colBillingExpires.Initialize("BillingExpires")
        '
        'colBillingExpireDate
        '
        Me.colBillingExpireDate.FormatSpecifier = "d"
        Me.colBillingExpireDate.Title = "Billing Expire Date"
        Me.colBillingExpireDate.VisibleIndex = 39
        Me.colBillingExpireDate.Width = 153
        Me.colBillingExpireDate.Initialize("BillingExpireDate")
        '
        'colContract
        '
        Me.colContract.Title = "Contract"
        Me.colContract.VisibleIndex = 40
        Me.colContract.Width = 347
        Me.colContract.Initialize("Contract")
        '
        'colFairShare
        '
        Me.colFairShare.FormatSpecifier = "c"
        Me.colFairShare.Title = "Fair Share"
        Me.colFairShare.VisibleIndex = 41
        Me.colFairShare.Initialize("FairShare")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Column6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NewAnchorMonth)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NewAnchorDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NewStartYear)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Attention)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceSeparately)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillManually)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriodDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriodDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDateDay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateInactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingExpires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingExpireDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Contract)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FairShare)
        '
        'celldataRowTemplate1Column1
        '
        Me.celldataRowTemplate1Column1.BackColor = System.Drawing.SystemColors.Window
        Me.celldataRowTemplate1Column1.Initialize("NewAmountPerCycle")
        '
        'celldataRowTemplate1Column2
        '
        Me.celldataRowTemplate1Column2.BackColor = System.Drawing.SystemColors.Window
        Me.celldataRowTemplate1Column2.Initialize("NewUnitPrice")
        '
        'celldataRowTemplate1Column3
        '
        Me.celldataRowTemplate1Column3.BackColor = System.Drawing.SystemColors.Window
        Me.celldataRowTemplate1Column3.Initialize("NewBasePrice")
        '
        'celldataRowTemplate1Column4
        '
        Me.celldataRowTemplate1Column4.BackColor = System.Drawing.SystemColors.Window
        Me.celldataRowTemplate1Column4.Initialize("NewFlatFee")
        '
        'celldataRowTemplate1Column5
        '
        Me.celldataRowTemplate1Column5.BackColor = System.Drawing.SystemColors.Window
        Me.celldataRowTemplate1Column5.Initialize("NewQuantity")
        '
        'celldataRowTemplate1Column6
        '
        Me.celldataRowTemplate1Column6.Initialize("NewYearlyAmount")
        '
        'celldataRowTemplate1NewAnchorMonth
        '
        Me.celldataRowTemplate1NewAnchorMonth.Initialize("NewAnchorMonth")
        '
        'celldataRowTemplate1NewAnchorDay
        '
        Me.celldataRowTemplate1NewAnchorDay.Initialize("NewAnchorDay")
        '
        'celldataRowTemplate1NewStartYear
        '
        Me.celldataRowTemplate1NewStartYear.Initialize("NewStartYear")
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1ItemName
        '
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate1BillingID
        '
        Me.celldataRowTemplate1BillingID.Initialize("BillingID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1AnchorMonth
        '
        Me.celldataRowTemplate1AnchorMonth.Initialize("AnchorMonth")
        '
        'celldataRowTemplate1AnchorDay
        '
        Me.celldataRowTemplate1AnchorDay.Initialize("AnchorDay")
        '
        'celldataRowTemplate1StartingYear
        '
        Me.celldataRowTemplate1StartingYear.Initialize("StartingYear")
        '
        'celldataRowTemplate1RevenueItem
        '
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1Quantity
        '
        Me.celldataRowTemplate1Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate1UnitPrice
        '
        Me.celldataRowTemplate1UnitPrice.Initialize("UnitPrice")
        '
        'celldataRowTemplate1BasePrice
        '
        Me.celldataRowTemplate1BasePrice.Initialize("BasePrice")
        '
        'celldataRowTemplate1FlatFee
        '
        Me.celldataRowTemplate1FlatFee.Initialize("FlatFee")
        '
        'celldataRowTemplate1BillingCycle
        '
        Me.celldataRowTemplate1BillingCycle.Initialize("BillingCycle")
        '
        'celldataRowTemplate1AmountPerCycle
        '
        Me.celldataRowTemplate1AmountPerCycle.Initialize("AmountPerCycle")
        '
        'celldataRowTemplate1YearlyAmount
        '
        Me.celldataRowTemplate1YearlyAmount.Initialize("YearlyAmount")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1SoldBy
        '
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        '
        'celldataRowTemplate1Taxable
        '
        Me.celldataRowTemplate1Taxable.Initialize("Taxable")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1Options
        '
        Me.celldataRowTemplate1Options.Initialize("Options")
        '
        'celldataRowTemplate1Attention
        '
        Me.celldataRowTemplate1Attention.Initialize("Attention")
        '
        'celldataRowTemplate1InvoiceSeparately
        '
        Me.celldataRowTemplate1InvoiceSeparately.Initialize("InvoiceSeparately")
        '
        'celldataRowTemplate1BillManually
        '
        Me.celldataRowTemplate1BillManually.Initialize("BillManually")
        '
        'celldataRowTemplate1ServicePeriod_StartPeriodDay
        '
        Me.celldataRowTemplate1ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        '
        'celldataRowTemplate1ServicePeriod_EndPeriodDay
        '
        Me.celldataRowTemplate1ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        '
        'celldataRowTemplate1ApplyDateDay
        '
        Me.celldataRowTemplate1ApplyDateDay.Initialize("ApplyDateDay")
        '
        'celldataRowTemplate1Inactive
        '
        Me.celldataRowTemplate1Inactive.Initialize("Inactive")
        '
        'celldataRowTemplate1DateInactive
        '
        Me.celldataRowTemplate1DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate1BillingExpires
        '
        Me.celldataRowTemplate1BillingExpires.Initialize("BillingExpires")
        '
        'celldataRowTemplate1BillingExpireDate
        '
        Me.celldataRowTemplate1BillingExpireDate.Initialize("BillingExpireDate")
        '
        'celldataRowTemplate1Contract
        '
        Me.celldataRowTemplate1Contract.Initialize("Contract")
        '
        'celldataRowTemplate1FairShare
        '
        Me.celldataRowTemplate1FairShare.Initialize("FairShare")
        '
        'DsBillingSelector1
        '
        Me.DsBillingSelector1.DataSetName = "dsBillingSelector"
        Me.DsBillingSelector1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsBillingSelector1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 60
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Column6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NewAnchorDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NewAnchorMonth)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NewStartYear)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Attention)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceSeparately)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillManually)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDateDay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateInactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingExpires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingExpireDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Contract)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FairShare)
        Me.cellColumnManagerRow1Column1.Initialize("NewAmountPerCycle")
        Me.cellColumnManagerRow1Column2.Initialize("NewUnitPrice")
        Me.cellColumnManagerRow1Column3.Initialize("NewBasePrice")
        Me.cellColumnManagerRow1Column4.Initialize("NewFlatFee")
        Me.cellColumnManagerRow1Column5.Initialize("NewQuantity")
        Me.cellColumnManagerRow1Column6.Initialize("NewYearlyAmount")
        Me.cellColumnManagerRow1NewAnchorMonth.Initialize("NewAnchorMonth")
        Me.cellColumnManagerRow1NewAnchorDay.Initialize("NewAnchorDay")
        Me.cellColumnManagerRow1NewStartYear.Initialize("NewStartYear")
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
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
        Me.cellColumnManagerRow1Attention.Initialize("Attention")
        Me.cellColumnManagerRow1InvoiceSeparately.Initialize("InvoiceSeparately")
        Me.cellColumnManagerRow1BillManually.Initialize("BillManually")
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        Me.cellColumnManagerRow1ApplyDateDay.Initialize("ApplyDateDay")
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        Me.cellColumnManagerRow1BillingExpires.Initialize("BillingExpires")
        Me.cellColumnManagerRow1BillingExpireDate.Initialize("BillingExpireDate")
        Me.cellColumnManagerRow1Contract.Initialize("Contract")
        Me.cellColumnManagerRow1FairShare.Initialize("FairShare")
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.cmdSelectBillings, 0, 1)
        Me.tblMain.Controls.Add(Me.grpBillingChanges, 0, 2)
        Me.tblMain.Controls.Add(Me.Label1, 0, 0)
        Me.tblMain.Controls.Add(Me.tblBillingGridTitle, 0, 3)
        Me.tblMain.Controls.Add(Me.dgBillingItems, 0, 4)
        Me.tblMain.Controls.Add(Me.cmdRun, 0, 5)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 6
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(742, 512)
        Me.tblMain.TabIndex = 146
        '
        'tblBillingGridTitle
        '
        Me.tblBillingGridTitle.AutoSize = True
        Me.tblBillingGridTitle.ColumnCount = 2
        Me.tblBillingGridTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblBillingGridTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblBillingGridTitle.Controls.Add(Me.Label5, 0, 0)
        Me.tblBillingGridTitle.Controls.Add(Me.cmdExcelExport, 1, 0)
        Me.tblBillingGridTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBillingGridTitle.Location = New System.Drawing.Point(0, 263)
        Me.tblBillingGridTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.tblBillingGridTitle.Name = "tblBillingGridTitle"
        Me.tblBillingGridTitle.RowCount = 1
        Me.tblBillingGridTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBillingGridTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblBillingGridTitle.Size = New System.Drawing.Size(742, 23)
        Me.tblBillingGridTitle.TabIndex = 146
        '
        'lblSpacer
        '
        Me.lblSpacer.AutoSize = True
        Me.lblSpacer.Name = "lblSpacer"
        Me.lblSpacer.Size = New System.Drawing.Size(0, 14)
        Me.lblSpacer.TabIndex = 161
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "Anchor Date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbAnchorMonth
        '
        Me.cbAnchorMonth.FormattingEnabled = True
        Me.cbAnchorMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnchorMonth.Location = New System.Drawing.Point(114, 135)
        Me.cbAnchorMonth.Name = "cbAnchorMonth"
        Me.cbAnchorMonth.Size = New System.Drawing.Size(121, 22)
        Me.cbAnchorMonth.TabIndex = 159
        '
        'cbAnchorDate
        '
        Me.cbAnchorDate.FormattingEnabled = True
        Me.cbAnchorDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnchorDate.Location = New System.Drawing.Point(114, 160)
        Me.cbAnchorDate.Name = "cbAnchorDate"
        Me.cbAnchorDate.Size = New System.Drawing.Size(121, 22)
        Me.cbAnchorDate.TabIndex = 160
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "Starting Year"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbStartYear
        '
        Me.cbStartYear.FormattingEnabled = True
        Me.cbStartYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStartYear.Location = New System.Drawing.Point(114, 185)
        Me.cbStartYear.Name = "cbStartYear"
        Me.cbStartYear.Size = New System.Drawing.Size(121, 22)
        Me.cbStartYear.TabIndex = 163
        '
        'frmBillingChanges
        '
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(742, 512)
        Me.Controls.Add(Me.tblMain)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBillingChanges"
        Me.Text = "Billing Auto Increase/Decrease"
        Me.grpBillingChanges.ResumeLayout(False)
        Me.grpBillingChanges.PerformLayout()
        Me.tblBillingAmountChangesMain.ResumeLayout(False)
        Me.tblBillingAmountChangesMain.PerformLayout()
        Me.pnlBillingAmountChanges.ResumeLayout(False)
        Me.pnlBillingAmountChanges.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.tblBillingAmountChangesRight.ResumeLayout(False)
        Me.tblBillingAmountChangesRight.PerformLayout()
        Me.tblNotes.ResumeLayout(False)
        Me.tblNotes.PerformLayout()
        Me.tblChangeRevenueItem.ResumeLayout(False)
        Me.tblChangeRevenueItem.PerformLayout()
        CType(Me.dgBillingItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBillingSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.tblBillingGridTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
