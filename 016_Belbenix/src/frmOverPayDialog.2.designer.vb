Partial Class frmOverPayDialog
  Inherits WC_WindowsForm

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOverPayDialog))
    Me.rdoUnappliedPayment = New System.Windows.Forms.RadioButton()
    Me.rdoLineItem = New System.Windows.Forms.RadioButton()
    Me.rdoInvoice = New System.Windows.Forms.RadioButton()
    Me.rdoFix = New System.Windows.Forms.RadioButton()
    Me.cmdSelect = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.lblAmountRemaining = New System.Windows.Forms.Label()
    Me.grpInvoice = New System.Windows.Forms.GroupBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
    Me.txtAmount = New System.Windows.Forms.TextBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.cmdAddLineItem = New System.Windows.Forms.Button()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.dgLineItems = New Xceed.Grid.GridControl()
    Me.colItemName = New Xceed.Grid.DataBoundColumn()
    Me.colUsername = New Xceed.Grid.DataBoundColumn()
    Me.colLineItemID = New Xceed.Grid.DataBoundColumn()
    Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
    Me.colItem = New Xceed.Grid.DataBoundColumn()
    Me.colItemNum = New Xceed.Grid.DataBoundColumn()
    Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
    Me.colQuantity = New Xceed.Grid.DataBoundColumn()
    Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
    Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
    Me.colDescr = New Xceed.Grid.DataBoundColumn()
    Me.colAmount = New Xceed.Grid.DataBoundColumn()
    Me.colTaxable = New Xceed.Grid.DataBoundColumn()
    Me.colOptions = New Xceed.Grid.DataBoundColumn()
    Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
    Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
    Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
    Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
    Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
    Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn()
    Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn()
    Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn()
    Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn()
    Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn()
    Me.colBillingID = New Xceed.Grid.DataBoundColumn()
    Me.colProjectID = New Xceed.Grid.DataBoundColumn()
    Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
    Me.coleCommerceItemID = New Xceed.Grid.DataBoundColumn()
    Me.colPosted = New Xceed.Grid.DataBoundColumn()
    Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
    Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn()
    Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
    Me.colPostedBy = New Xceed.Grid.DataBoundColumn()
    Me.colSalesID = New Xceed.Grid.DataBoundColumn()
    Me.colTaxAppliedToLineItemID = New Xceed.Grid.DataBoundColumn()
    Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
    Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Username = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1LineItemID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Item = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Quantity = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Options = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ServicePeriod_StartPeriod = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ServicePeriod_EndPeriod = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1CommissionPercent = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1CommissionAmount = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1EventSignUpID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1BillingID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1PledgeID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1eCommerceItemID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1PostedBy = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1SalesID = New Xceed.Grid.DataCell()
    Me.celldataRowTemplate1TaxAppliedToLineItemID = New Xceed.Grid.DataCell()
    Me.DsInvoiceLineItem1 = New Belbenix.dsInvoiceLineItem()
    Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
    Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Username = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1LineItemID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Item = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Quantity = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Options = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1CommissionPercent = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1CommissionAmount = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1EventSignUpID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1BillingID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1PledgeID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1eCommerceItemID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1PostedBy = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1SalesID = New Xceed.Grid.ColumnManagerCell()
    Me.cellColumnManagerRow1TaxAppliedToLineItemID = New Xceed.Grid.ColumnManagerCell()
    Me.txtDescr = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.ddItemName = New System.Windows.Forms.ComboBox()
    Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
    Me.dteStartPeriod = New System.Windows.Forms.DateTimePicker()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.dteEndPeriod = New System.Windows.Forms.DateTimePicker()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.txtCommissionAmount = New System.Windows.Forms.TextBox()
    Me.txtCommissionPercent = New System.Windows.Forms.TextBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.ddSoldBy = New System.Windows.Forms.ComboBox()
    Me.DsUserPickList1 = New Belbenix.dsUserPickList()
    Me.grpUnappliedPayment = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.ddPaymentType = New System.Windows.Forms.ComboBox()
    Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
    Me.daPaymentTypePickList = New System.Data.SqlClient.SqlDataAdapter()
    Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
    Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
    Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
    Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
    Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
    Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
    Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
    Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
    Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand()
    Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
    Me.SqlCommand4 = New System.Data.SqlClient.SqlCommand()
    Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
    Me.MenuItem1 = New System.Windows.Forms.MenuItem()
    Me.GroupBox1.SuspendLayout()
    Me.grpInvoice.SuspendLayout()
    CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DsInvoiceLineItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpUnappliedPayment.SuspendLayout()
    CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'rdoUnappliedPayment
    '
    Me.rdoUnappliedPayment.Location = New System.Drawing.Point(16, 40)
    Me.rdoUnappliedPayment.Name = "rdoUnappliedPayment"
    Me.rdoUnappliedPayment.Size = New System.Drawing.Size(352, 24)
    Me.rdoUnappliedPayment.TabIndex = 1
    Me.rdoUnappliedPayment.Text = "Create Unapplied Payment Record"
    '
    'rdoLineItem
    '
    Me.rdoLineItem.Location = New System.Drawing.Point(303, 40)
    Me.rdoLineItem.Name = "rdoLineItem"
    Me.rdoLineItem.Size = New System.Drawing.Size(368, 24)
    Me.rdoLineItem.TabIndex = 3
    Me.rdoLineItem.Text = "Create New Invoice Line Item On Current Invoice"
    '
    'rdoInvoice
    '
    Me.rdoInvoice.Location = New System.Drawing.Point(303, 16)
    Me.rdoInvoice.Name = "rdoInvoice"
    Me.rdoInvoice.Size = New System.Drawing.Size(352, 24)
    Me.rdoInvoice.TabIndex = 2
    Me.rdoInvoice.Text = "Create A Completely New Invoice"
    '
    'rdoFix
    '
    Me.rdoFix.Checked = True
    Me.rdoFix.Location = New System.Drawing.Point(16, 16)
    Me.rdoFix.Name = "rdoFix"
    Me.rdoFix.Size = New System.Drawing.Size(352, 24)
    Me.rdoFix.TabIndex = 0
    Me.rdoFix.TabStop = True
    Me.rdoFix.Text = "Cancel And Fix Payment Entry Problems"
    '
    'cmdSelect
    '
    Me.cmdSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmdSelect.Location = New System.Drawing.Point(16, 536)
    Me.cmdSelect.Name = "cmdSelect"
    Me.cmdSelect.Size = New System.Drawing.Size(256, 23)
    Me.cmdSelect.TabIndex = 3
    Me.cmdSelect.Text = "Execute Selected Action"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.rdoLineItem)
    Me.GroupBox1.Controls.Add(Me.rdoInvoice)
    Me.GroupBox1.Controls.Add(Me.rdoUnappliedPayment)
    Me.GroupBox1.Controls.Add(Me.rdoFix)
    Me.GroupBox1.Location = New System.Drawing.Point(16, 68)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(725, 72)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Actions"
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Info
    Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(16, 8)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(591, 34)
    Me.Label1.TabIndex = 6
    Me.Label1.Text = "You have not applied the entire amount of your payment to 1 or more invoice line i" &
    "tems.  What would you like to do with the remaining amount?"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(14, 42)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(144, 23)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "Amount Remaining:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblAmountRemaining
    '
    Me.lblAmountRemaining.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAmountRemaining.Location = New System.Drawing.Point(166, 42)
    Me.lblAmountRemaining.Name = "lblAmountRemaining"
    Me.lblAmountRemaining.Size = New System.Drawing.Size(240, 23)
    Me.lblAmountRemaining.TabIndex = 8
    Me.lblAmountRemaining.Text = "0.00"
    Me.lblAmountRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'grpInvoice
    '
    Me.grpInvoice.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpInvoice.Controls.Add(Me.Label9)
    Me.grpInvoice.Controls.Add(Me.dteApplyDate)
    Me.grpInvoice.Controls.Add(Me.txtAmount)
    Me.grpInvoice.Controls.Add(Me.Label8)
    Me.grpInvoice.Controls.Add(Me.cmdAddLineItem)
    Me.grpInvoice.Controls.Add(Me.Label7)
    Me.grpInvoice.Controls.Add(Me.dgLineItems)
    Me.grpInvoice.Controls.Add(Me.txtDescr)
    Me.grpInvoice.Controls.Add(Me.Label6)
    Me.grpInvoice.Controls.Add(Me.Label5)
    Me.grpInvoice.Controls.Add(Me.Label4)
    Me.grpInvoice.Controls.Add(Me.ddItemName)
    Me.grpInvoice.Controls.Add(Me.dteStartPeriod)
    Me.grpInvoice.Controls.Add(Me.Label13)
    Me.grpInvoice.Controls.Add(Me.dteEndPeriod)
    Me.grpInvoice.Controls.Add(Me.Label14)
    Me.grpInvoice.Controls.Add(Me.txtCommissionAmount)
    Me.grpInvoice.Controls.Add(Me.txtCommissionPercent)
    Me.grpInvoice.Controls.Add(Me.Label11)
    Me.grpInvoice.Controls.Add(Me.Label16)
    Me.grpInvoice.Controls.Add(Me.Label15)
    Me.grpInvoice.Controls.Add(Me.ddSoldBy)
    Me.grpInvoice.Enabled = False
    Me.grpInvoice.Location = New System.Drawing.Point(16, 224)
    Me.grpInvoice.Name = "grpInvoice"
    Me.grpInvoice.Size = New System.Drawing.Size(725, 306)
    Me.grpInvoice.TabIndex = 2
    Me.grpInvoice.TabStop = False
    Me.grpInvoice.Text = "Invoice Options"
    '
    'Label9
    '
    Me.Label9.Location = New System.Drawing.Point(224, 57)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(144, 16)
    Me.Label9.TabIndex = 120
    Me.Label9.Text = "Apply Date (Line Item)"
    '
    'dteApplyDate
    '
    Me.dteApplyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dteApplyDate.Location = New System.Drawing.Point(226, 75)
    Me.dteApplyDate.Name = "dteApplyDate"
    Me.dteApplyDate.Size = New System.Drawing.Size(142, 22)
    Me.dteApplyDate.TabIndex = 2
    '
    'txtAmount
    '
    Me.txtAmount.Location = New System.Drawing.Point(8, 133)
    Me.txtAmount.Name = "txtAmount"
    Me.txtAmount.Size = New System.Drawing.Size(212, 22)
    Me.txtAmount.TabIndex = 8
    Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(8, 116)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(55, 14)
    Me.Label8.TabIndex = 117
    Me.Label8.Text = "Amount"
    '
    'cmdAddLineItem
    '
    Me.cmdAddLineItem.Location = New System.Drawing.Point(226, 133)
    Me.cmdAddLineItem.Name = "cmdAddLineItem"
    Me.cmdAddLineItem.Size = New System.Drawing.Size(142, 23)
    Me.cmdAddLineItem.TabIndex = 9
    Me.cmdAddLineItem.Text = "Add Line Item >>"
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(6, 161)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(202, 16)
    Me.Label7.TabIndex = 115
    Me.Label7.Text = "Invoice Line Items"
    '
    'dgLineItems
    '
    Me.dgLineItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgLineItems.Columns.Add(Me.colItemName)
    Me.dgLineItems.Columns.Add(Me.colUsername)
    Me.dgLineItems.Columns.Add(Me.colLineItemID)
    Me.dgLineItems.Columns.Add(Me.colInvoiceNum)
    Me.dgLineItems.Columns.Add(Me.colItem)
    Me.dgLineItems.Columns.Add(Me.colItemNum)
    Me.dgLineItems.Columns.Add(Me.colUnitPrice)
    Me.dgLineItems.Columns.Add(Me.colQuantity)
    Me.dgLineItems.Columns.Add(Me.colBasePrice)
    Me.dgLineItems.Columns.Add(Me.colFlatFee)
    Me.dgLineItems.Columns.Add(Me.colDescr)
    Me.dgLineItems.Columns.Add(Me.colAmount)
    Me.dgLineItems.Columns.Add(Me.colTaxable)
    Me.dgLineItems.Columns.Add(Me.colOptions)
    Me.dgLineItems.Columns.Add(Me.colDateCreated)
    Me.dgLineItems.Columns.Add(Me.colDateChanged)
    Me.dgLineItems.Columns.Add(Me.colChangedBy)
    Me.dgLineItems.Columns.Add(Me.colSoldBy)
    Me.dgLineItems.Columns.Add(Me.colApplyDate)
    Me.dgLineItems.Columns.Add(Me.colServicePeriod_StartPeriod)
    Me.dgLineItems.Columns.Add(Me.colServicePeriod_EndPeriod)
    Me.dgLineItems.Columns.Add(Me.colCommissionPercent)
    Me.dgLineItems.Columns.Add(Me.colCommissionAmount)
    Me.dgLineItems.Columns.Add(Me.colEventSignUpID)
    Me.dgLineItems.Columns.Add(Me.colBillingID)
    Me.dgLineItems.Columns.Add(Me.colProjectID)
    Me.dgLineItems.Columns.Add(Me.colPledgeID)
    Me.dgLineItems.Columns.Add(Me.coleCommerceItemID)
    Me.dgLineItems.Columns.Add(Me.colPosted)
    Me.dgLineItems.Columns.Add(Me.colDatePosted)
    Me.dgLineItems.Columns.Add(Me.colBatch_Creation)
    Me.dgLineItems.Columns.Add(Me.colBatch_Posting)
    Me.dgLineItems.Columns.Add(Me.colPostedBy)
    Me.dgLineItems.Columns.Add(Me.colSalesID)
    Me.dgLineItems.Columns.Add(Me.colTaxAppliedToLineItemID)
    Me.dgLineItems.DataMember = "InvoiceLineItem"
    Me.dgLineItems.DataRowTemplate = Me.dataRowTemplate1
    Me.dgLineItems.DataSource = Me.DsInvoiceLineItem1
    Me.dgLineItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
    Me.dgLineItems.Location = New System.Drawing.Point(8, 181)
    Me.dgLineItems.Name = "dgLineItems"
    Me.dgLineItems.ReadOnly = True
    Me.dgLineItems.SelectionMode = System.Windows.Forms.SelectionMode.One
    Me.dgLineItems.Size = New System.Drawing.Size(709, 116)
    Me.dgLineItems.TabIndex = 9
    '
    'colItemName
    '
    Me.colItemName.Title = "ItemName"
    Me.colItemName.VisibleIndex = 0
    Me.colItemName.Width = 390
    Me.colItemName.Initialize("ItemName")
    '
    'colUsername
    '
    Me.colUsername.Title = "Username"
    Me.colUsername.Visible = False
    Me.colUsername.VisibleIndex = 11
    Me.colUsername.Initialize("Username")
    '
    'colLineItemID
    '
    Me.colLineItemID.Title = "LineItemID"
    Me.colLineItemID.Visible = False
    Me.colLineItemID.VisibleIndex = 10
    Me.colLineItemID.Initialize("LineItemID")
    '
    'colInvoiceNum
    '
    Me.colInvoiceNum.Title = "InvoiceNum"
    Me.colInvoiceNum.VisibleIndex = 3
    Me.colInvoiceNum.Width = 130
    Me.colInvoiceNum.Initialize("InvoiceNum")
    '
    'colItem
    '
    Me.colItem.Title = "Item"
    Me.colItem.Visible = False
    Me.colItem.VisibleIndex = 12
    Me.colItem.Initialize("Item")
    '
    'colItemNum
    '
    Me.colItemNum.Title = "ItemNum"
    Me.colItemNum.Visible = False
    Me.colItemNum.VisibleIndex = 13
    Me.colItemNum.Initialize("ItemNum")
    '
    'colUnitPrice
    '
    Me.colUnitPrice.Title = "UnitPrice"
    Me.colUnitPrice.Visible = False
    Me.colUnitPrice.VisibleIndex = 14
    Me.colUnitPrice.Initialize("UnitPrice")
    '
    'colQuantity
    '
    Me.colQuantity.Title = "Quantity"
    Me.colQuantity.Visible = False
    Me.colQuantity.VisibleIndex = 15
    Me.colQuantity.Initialize("Quantity")
    '
    'colBasePrice
    '
    Me.colBasePrice.Title = "BasePrice"
    Me.colBasePrice.Visible = False
    Me.colBasePrice.VisibleIndex = 16
    Me.colBasePrice.Initialize("BasePrice")
    '
    'colFlatFee
    '
    Me.colFlatFee.Title = "FlatFee"
    Me.colFlatFee.Visible = False
    Me.colFlatFee.VisibleIndex = 17
    Me.colFlatFee.Initialize("FlatFee")
    '
    'colDescr
    '
    Me.colDescr.Title = "Description"
    Me.colDescr.VisibleIndex = 2
    Me.colDescr.Width = 247
    Me.colDescr.Initialize("Descr")
    '
    'colAmount
    '
    Me.colAmount.FormatSpecifier = "c"
    Me.colAmount.Title = "Amount"
    Me.colAmount.VisibleIndex = 1
    Me.colAmount.Width = 168
    Me.colAmount.Initialize("Amount")
    '
    'colTaxable
    '
    Me.colTaxable.Title = "Taxable"
    Me.colTaxable.Visible = False
    Me.colTaxable.VisibleIndex = 18
    Me.colTaxable.Initialize("Taxable")
    '
    'colOptions
    '
    Me.colOptions.Title = "Options"
    Me.colOptions.Visible = False
    Me.colOptions.VisibleIndex = 19
    Me.colOptions.Initialize("Options")
    '
    'colDateCreated
    '
    Me.colDateCreated.Title = "DateCreated"
    Me.colDateCreated.Visible = False
    Me.colDateCreated.VisibleIndex = 20
    Me.colDateCreated.Initialize("DateCreated")
    '
    'colDateChanged
    '
    Me.colDateChanged.Title = "DateChanged"
    Me.colDateChanged.Visible = False
    Me.colDateChanged.VisibleIndex = 21
    Me.colDateChanged.Initialize("DateChanged")
    '
    'colChangedBy
    '
    Me.colChangedBy.Title = "ChangedBy"
    Me.colChangedBy.Visible = False
    Me.colChangedBy.VisibleIndex = 22
    Me.colChangedBy.Initialize("ChangedBy")
    '
    'colSoldBy
    '
    Me.colSoldBy.Title = "Sold By"
    Me.colSoldBy.VisibleIndex = 7
    Me.colSoldBy.Initialize("SoldBy")
    '
    'colApplyDate
    '
    Me.colApplyDate.FormatSpecifier = "d"
    Me.colApplyDate.Title = "Apply Date"
    Me.colApplyDate.VisibleIndex = 4
    Me.colApplyDate.Width = 153
    Me.colApplyDate.Initialize("ApplyDate")
    '
    'colServicePeriod_StartPeriod
    '
    Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
    Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
    Me.colServicePeriod_StartPeriod.VisibleIndex = 5
    Me.colServicePeriod_StartPeriod.Width = 191
    Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
    '
    'colServicePeriod_EndPeriod
    '
    Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
    Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
    Me.colServicePeriod_EndPeriod.VisibleIndex = 6
    Me.colServicePeriod_EndPeriod.Width = 184
    Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
    '
    'colCommissionPercent
    '
    Me.colCommissionPercent.Title = "Commission Percent"
    Me.colCommissionPercent.VisibleIndex = 8
    Me.colCommissionPercent.Width = 175
    Me.colCommissionPercent.Initialize("CommissionPercent")
    '
    'colCommissionAmount
    '
    Me.colCommissionAmount.FormatSpecifier = "c"
    Me.colCommissionAmount.Title = "Commission Amount"
    Me.colCommissionAmount.VisibleIndex = 9
    Me.colCommissionAmount.Width = 137
    Me.colCommissionAmount.Initialize("CommissionAmount")
    '
    'colEventSignUpID
    '
    Me.colEventSignUpID.Title = "EventSignUpID"
    Me.colEventSignUpID.Visible = False
    Me.colEventSignUpID.VisibleIndex = 23
    Me.colEventSignUpID.Initialize("EventSignUpID")
    '
    'colBillingID
    '
    Me.colBillingID.Title = "BillingID"
    Me.colBillingID.VisibleIndex = 24
    Me.colBillingID.Initialize("BillingID")
    '
    'colProjectID
    '
    Me.colProjectID.Title = "ProjectID"
    Me.colProjectID.VisibleIndex = 25
    Me.colProjectID.Initialize("ProjectID")
    '
    'colPledgeID
    '
    Me.colPledgeID.Title = "PledgeID"
    Me.colPledgeID.VisibleIndex = 26
    Me.colPledgeID.Initialize("PledgeID")
    '
    'coleCommerceItemID
    '
    Me.coleCommerceItemID.Title = "eCommerceItemID"
    Me.coleCommerceItemID.VisibleIndex = 27
    Me.coleCommerceItemID.Initialize("eCommerceItemID")
    '
    'colPosted
    '
    Me.colPosted.Title = "Posted"
    Me.colPosted.VisibleIndex = 28
    Me.colPosted.Initialize("Posted")
    '
    'colDatePosted
    '
    Me.colDatePosted.Title = "DatePosted"
    Me.colDatePosted.VisibleIndex = 29
    Me.colDatePosted.Initialize("DatePosted")
    '
    'colBatch_Creation
    '
    Me.colBatch_Creation.Title = "Batch_Creation"
    Me.colBatch_Creation.VisibleIndex = 30
    Me.colBatch_Creation.Initialize("Batch_Creation")
    '
    'colBatch_Posting
    '
    Me.colBatch_Posting.Title = "Batch_Posting"
    Me.colBatch_Posting.VisibleIndex = 31
    Me.colBatch_Posting.Initialize("Batch_Posting")
    '
    'colPostedBy
    '
    Me.colPostedBy.Title = "PostedBy"
    Me.colPostedBy.VisibleIndex = 32
    Me.colPostedBy.Initialize("PostedBy")
    '
    'colSalesID
    '
    Me.colSalesID.Title = "SalesID"
    Me.colSalesID.VisibleIndex = 33
    Me.colSalesID.Initialize("SalesID")
    '
    'colTaxAppliedToLineItemID
    '
    Me.colTaxAppliedToLineItemID.Title = "TaxAppliedToLineItemID"
    Me.colTaxAppliedToLineItemID.VisibleIndex = 34
    Me.colTaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
    '
    'dataRowTemplate1
    '
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Username)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LineItemID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNum)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Item)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnitPrice)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quantity)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BasePrice)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FlatFee)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Taxable)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Options)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriod)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriod)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionPercent)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionAmount)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1eCommerceItemID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Creation)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PostedBy)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesID)
    Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaxAppliedToLineItemID)
    '
    'celldataRowTemplate1ItemName
    '
    Me.celldataRowTemplate1ItemName.Initialize("ItemName")
    '
    'celldataRowTemplate1Username
    '
    Me.celldataRowTemplate1Username.Initialize("Username")
    '
    'celldataRowTemplate1LineItemID
    '
    Me.celldataRowTemplate1LineItemID.Initialize("LineItemID")
    '
    'celldataRowTemplate1InvoiceNum
    '
    Me.celldataRowTemplate1InvoiceNum.Initialize("InvoiceNum")
    '
    'celldataRowTemplate1Item
    '
    Me.celldataRowTemplate1Item.Initialize("Item")
    '
    'celldataRowTemplate1ItemNum
    '
    Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
    '
    'celldataRowTemplate1UnitPrice
    '
    Me.celldataRowTemplate1UnitPrice.Initialize("UnitPrice")
    '
    'celldataRowTemplate1Quantity
    '
    Me.celldataRowTemplate1Quantity.Initialize("Quantity")
    '
    'celldataRowTemplate1BasePrice
    '
    Me.celldataRowTemplate1BasePrice.Initialize("BasePrice")
    '
    'celldataRowTemplate1FlatFee
    '
    Me.celldataRowTemplate1FlatFee.Initialize("FlatFee")
    '
    'celldataRowTemplate1Descr
    '
    Me.celldataRowTemplate1Descr.Initialize("Descr")
    '
    'celldataRowTemplate1Amount
    '
    Me.celldataRowTemplate1Amount.Initialize("Amount")
    '
    'celldataRowTemplate1Taxable
    '
    Me.celldataRowTemplate1Taxable.Initialize("Taxable")
    '
    'celldataRowTemplate1Options
    '
    Me.celldataRowTemplate1Options.Initialize("Options")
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
    'celldataRowTemplate1ApplyDate
    '
    Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
    '
    'celldataRowTemplate1ServicePeriod_StartPeriod
    '
    Me.celldataRowTemplate1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
    '
    'celldataRowTemplate1ServicePeriod_EndPeriod
    '
    Me.celldataRowTemplate1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
    '
    'celldataRowTemplate1CommissionPercent
    '
    Me.celldataRowTemplate1CommissionPercent.Initialize("CommissionPercent")
    '
    'celldataRowTemplate1CommissionAmount
    '
    Me.celldataRowTemplate1CommissionAmount.Initialize("CommissionAmount")
    '
    'celldataRowTemplate1EventSignUpID
    '
    Me.celldataRowTemplate1EventSignUpID.Initialize("EventSignUpID")
    '
    'celldataRowTemplate1BillingID
    '
    Me.celldataRowTemplate1BillingID.Initialize("BillingID")
    '
    'celldataRowTemplate1ProjectID
    '
    Me.celldataRowTemplate1ProjectID.Initialize("ProjectID")
    '
    'celldataRowTemplate1PledgeID
    '
    Me.celldataRowTemplate1PledgeID.Initialize("PledgeID")
    '
    'celldataRowTemplate1eCommerceItemID
    '
    Me.celldataRowTemplate1eCommerceItemID.Initialize("eCommerceItemID")
    '
    'celldataRowTemplate1Posted
    '
    Me.celldataRowTemplate1Posted.Initialize("Posted")
    '
    'celldataRowTemplate1DatePosted
    '
    Me.celldataRowTemplate1DatePosted.Initialize("DatePosted")
    '
    'celldataRowTemplate1Batch_Creation
    '
    Me.celldataRowTemplate1Batch_Creation.Initialize("Batch_Creation")
    '
    'celldataRowTemplate1Batch_Posting
    '
    Me.celldataRowTemplate1Batch_Posting.Initialize("Batch_Posting")
    '
    'celldataRowTemplate1PostedBy
    '
    Me.celldataRowTemplate1PostedBy.Initialize("PostedBy")
    '
    'celldataRowTemplate1SalesID
    '
    Me.celldataRowTemplate1SalesID.Initialize("SalesID")
    '
    'celldataRowTemplate1TaxAppliedToLineItemID
    '
    Me.celldataRowTemplate1TaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
    '
    'DsInvoiceLineItem1
    '
    Me.DsInvoiceLineItem1.DataSetName = "dsInvoiceLineItem"
    Me.DsInvoiceLineItem1.EnforceConstraints = False
    Me.DsInvoiceLineItem1.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsInvoiceLineItem1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'ColumnManagerRow1
    '
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Username)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LineItemID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Item)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnitPrice)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quantity)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BasePrice)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FlatFee)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Taxable)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Options)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriod)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriod)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionPercent)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionAmount)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1eCommerceItemID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Creation)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PostedBy)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesID)
    Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaxAppliedToLineItemID)
    '
    'cellColumnManagerRow1ItemName
    '
    Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
    '
    'cellColumnManagerRow1Username
    '
    Me.cellColumnManagerRow1Username.Initialize("Username")
    '
    'cellColumnManagerRow1LineItemID
    '
    Me.cellColumnManagerRow1LineItemID.Initialize("LineItemID")
    '
    'cellColumnManagerRow1InvoiceNum
    '
    Me.cellColumnManagerRow1InvoiceNum.Initialize("InvoiceNum")
    '
    'cellColumnManagerRow1Item
    '
    Me.cellColumnManagerRow1Item.Initialize("Item")
    '
    'cellColumnManagerRow1ItemNum
    '
    Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
    '
    'cellColumnManagerRow1UnitPrice
    '
    Me.cellColumnManagerRow1UnitPrice.Initialize("UnitPrice")
    '
    'cellColumnManagerRow1Quantity
    '
    Me.cellColumnManagerRow1Quantity.Initialize("Quantity")
    '
    'cellColumnManagerRow1BasePrice
    '
    Me.cellColumnManagerRow1BasePrice.Initialize("BasePrice")
    '
    'cellColumnManagerRow1FlatFee
    '
    Me.cellColumnManagerRow1FlatFee.Initialize("FlatFee")
    '
    'cellColumnManagerRow1Descr
    '
    Me.cellColumnManagerRow1Descr.Initialize("Descr")
    '
    'cellColumnManagerRow1Amount
    '
    Me.cellColumnManagerRow1Amount.Initialize("Amount")
    '
    'cellColumnManagerRow1Taxable
    '
    Me.cellColumnManagerRow1Taxable.Initialize("Taxable")
    '
    'cellColumnManagerRow1Options
    '
    Me.cellColumnManagerRow1Options.Initialize("Options")
    '
    'cellColumnManagerRow1DateCreated
    '
    Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
    '
    'cellColumnManagerRow1DateChanged
    '
    Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
    '
    'cellColumnManagerRow1ChangedBy
    '
    Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
    '
    'cellColumnManagerRow1SoldBy
    '
    Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
    '
    'cellColumnManagerRow1ApplyDate
    '
    Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
    '
    'cellColumnManagerRow1ServicePeriod_StartPeriod
    '
    Me.cellColumnManagerRow1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
    '
    'cellColumnManagerRow1ServicePeriod_EndPeriod
    '
    Me.cellColumnManagerRow1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
    '
    'cellColumnManagerRow1CommissionPercent
    '
    Me.cellColumnManagerRow1CommissionPercent.Initialize("CommissionPercent")
    '
    'cellColumnManagerRow1CommissionAmount
    '
    Me.cellColumnManagerRow1CommissionAmount.Initialize("CommissionAmount")
    '
    'cellColumnManagerRow1EventSignUpID
    '
    Me.cellColumnManagerRow1EventSignUpID.Initialize("EventSignUpID")
    '
    'cellColumnManagerRow1BillingID
    '
    Me.cellColumnManagerRow1BillingID.Initialize("BillingID")
    '
    'cellColumnManagerRow1ProjectID
    '
    Me.cellColumnManagerRow1ProjectID.Initialize("ProjectID")
    '
    'cellColumnManagerRow1PledgeID
    '
    Me.cellColumnManagerRow1PledgeID.Initialize("PledgeID")
    '
    'cellColumnManagerRow1eCommerceItemID
    '
    Me.cellColumnManagerRow1eCommerceItemID.Initialize("eCommerceItemID")
    '
    'cellColumnManagerRow1Posted
    '
    Me.cellColumnManagerRow1Posted.Initialize("Posted")
    '
    'cellColumnManagerRow1DatePosted
    '
    Me.cellColumnManagerRow1DatePosted.Initialize("DatePosted")
    '
    'cellColumnManagerRow1Batch_Creation
    '
    Me.cellColumnManagerRow1Batch_Creation.Initialize("Batch_Creation")
    '
    'cellColumnManagerRow1Batch_Posting
    '
    Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
    '
    'cellColumnManagerRow1PostedBy
    '
    Me.cellColumnManagerRow1PostedBy.Initialize("PostedBy")
    '
    'cellColumnManagerRow1SalesID
    '
    Me.cellColumnManagerRow1SalesID.Initialize("SalesID")
    '
    'cellColumnManagerRow1TaxAppliedToLineItemID
    '
    Me.cellColumnManagerRow1TaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
    '
    'txtDescr
    '
    Me.txtDescr.Location = New System.Drawing.Point(8, 76)
    Me.txtDescr.Name = "txtDescr"
    Me.txtDescr.Size = New System.Drawing.Size(212, 22)
    Me.txtDescr.TabIndex = 1
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(8, 57)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(200, 16)
    Me.Label6.TabIndex = 114
    Me.Label6.Text = "Description"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(444, 21)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(252, 17)
    Me.Label5.TabIndex = 113
    Me.Label5.Text = "Service Period"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(8, 16)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(200, 16)
    Me.Label4.TabIndex = 112
    Me.Label4.Text = "Revenue Item"
    '
    'ddItemName
    '
    Me.ddItemName.DataSource = Me.DsRevenueItemPickList1
    Me.ddItemName.DisplayMember = "RevenueItems.ItemName"
    Me.ddItemName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddItemName.FormattingEnabled = True
    Me.ddItemName.Location = New System.Drawing.Point(8, 32)
    Me.ddItemName.Name = "ddItemName"
    Me.ddItemName.Size = New System.Drawing.Size(360, 22)
    Me.ddItemName.TabIndex = 0
    Me.ddItemName.ValueMember = "RevenueItems.ItemNum"
    '
    'DsRevenueItemPickList1
    '
    Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
    Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'dteStartPeriod
    '
    Me.dteStartPeriod.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dteStartPeriod.Location = New System.Drawing.Point(442, 57)
    Me.dteStartPeriod.Name = "dteStartPeriod"
    Me.dteStartPeriod.Size = New System.Drawing.Size(128, 22)
    Me.dteStartPeriod.TabIndex = 3
    '
    'Label13
    '
    Me.Label13.Location = New System.Drawing.Point(588, 38)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(109, 16)
    Me.Label13.TabIndex = 106
    Me.Label13.Text = "End Date"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'dteEndPeriod
    '
    Me.dteEndPeriod.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dteEndPeriod.Location = New System.Drawing.Point(588, 57)
    Me.dteEndPeriod.Name = "dteEndPeriod"
    Me.dteEndPeriod.Size = New System.Drawing.Size(128, 22)
    Me.dteEndPeriod.TabIndex = 4
    '
    'Label14
    '
    Me.Label14.Location = New System.Drawing.Point(442, 38)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(107, 16)
    Me.Label14.TabIndex = 108
    Me.Label14.Text = "Start Date"
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtCommissionAmount
    '
    Me.txtCommissionAmount.Location = New System.Drawing.Point(661, 135)
    Me.txtCommissionAmount.Name = "txtCommissionAmount"
    Me.txtCommissionAmount.Size = New System.Drawing.Size(58, 22)
    Me.txtCommissionAmount.TabIndex = 7
    Me.txtCommissionAmount.Text = "0"
    Me.txtCommissionAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtCommissionPercent
    '
    Me.txtCommissionPercent.Location = New System.Drawing.Point(475, 135)
    Me.txtCommissionPercent.Name = "txtCommissionPercent"
    Me.txtCommissionPercent.Size = New System.Drawing.Size(40, 22)
    Me.txtCommissionPercent.TabIndex = 6
    Me.txtCommissionPercent.Text = "0"
    Me.txtCommissionPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(386, 86)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(112, 16)
    Me.Label11.TabIndex = 96
    Me.Label11.Text = "Sold By"
    '
    'Label16
    '
    Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.Location = New System.Drawing.Point(378, 139)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(92, 18)
    Me.Label16.TabIndex = 0
    Me.Label16.Text = "Commission %"
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.Location = New System.Drawing.Point(519, 139)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(136, 18)
    Me.Label15.TabIndex = 103
    Me.Label15.Text = "Commission Amount"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ddSoldBy
    '
    Me.ddSoldBy.DataSource = Me.DsUserPickList1
    Me.ddSoldBy.DisplayMember = "Users.UserName"
    Me.ddSoldBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ddSoldBy.FormattingEnabled = True
    Me.ddSoldBy.ItemHeight = 14
    Me.ddSoldBy.Location = New System.Drawing.Point(388, 105)
    Me.ddSoldBy.Name = "ddSoldBy"
    Me.ddSoldBy.Size = New System.Drawing.Size(329, 22)
    Me.ddSoldBy.TabIndex = 5
    Me.ddSoldBy.ValueMember = "Users.UserNum"
    '
    'DsUserPickList1
    '
    Me.DsUserPickList1.DataSetName = "dsUserPickList"
    Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'grpUnappliedPayment
    '
    Me.grpUnappliedPayment.Controls.Add(Me.Label3)
    Me.grpUnappliedPayment.Controls.Add(Me.ddPaymentType)
    Me.grpUnappliedPayment.Enabled = False
    Me.grpUnappliedPayment.Location = New System.Drawing.Point(16, 146)
    Me.grpUnappliedPayment.Name = "grpUnappliedPayment"
    Me.grpUnappliedPayment.Size = New System.Drawing.Size(725, 72)
    Me.grpUnappliedPayment.TabIndex = 1
    Me.grpUnappliedPayment.TabStop = False
    Me.grpUnappliedPayment.Text = "Unapplied Payment Options"
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(8, 24)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(184, 14)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "Unapplied Payment Type"
    '
    'ddPaymentType
    '
    Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1
    Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
    Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddPaymentType.FormattingEnabled = True
    Me.ddPaymentType.Location = New System.Drawing.Point(8, 40)
    Me.ddPaymentType.MaxLength = 100
    Me.ddPaymentType.Name = "ddPaymentType"
    Me.ddPaymentType.Size = New System.Drawing.Size(360, 22)
    Me.ddPaymentType.TabIndex = 0
    Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
    '
    'DsPaymentTypePickList1
    '
    Me.DsPaymentTypePickList1.DataSetName = "dsPaymentTypePickList"
    Me.DsPaymentTypePickList1.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'daPaymentTypePickList
    '
    Me.daPaymentTypePickList.DeleteCommand = Me.SqlDeleteCommand1
    Me.daPaymentTypePickList.InsertCommand = Me.SqlInsertCommand1
    Me.daPaymentTypePickList.SelectCommand = Me.SqlCommand1
    Me.daPaymentTypePickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType")})})
    Me.daPaymentTypePickList.UpdateCommand = Me.SqlUpdateCommand1
    '
    'SqlDeleteCommand1
    '
    Me.SqlDeleteCommand1.CommandText = "DELETE FROM PaymentTypes WHERE (PaymentTypeID = @Original_PaymentTypeID) AND (Pa" &
    "ymentType = @Original_PaymentType OR @Original_PaymentType IS NULL AND PaymentTy" &
    "pe IS NULL)"
    Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing)})
    '
    'SqlInsertCommand1
    '
    Me.SqlInsertCommand1.CommandText = "INSERT INTO PaymentTypes(PaymentType) VALUES (@PaymentType); SELECT PaymentTypeI" &
    "D, PaymentType FROM PaymentTypes WHERE (PaymentTypeID = @@IDENTITY)"
    Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType")})
    '
    'SqlCommand1
    '
    Me.SqlCommand1.CommandText = "SELECT PaymentTypeID, PaymentType FROM PaymentTypes"
    Me.SqlCommand1.Connection = Me.SqlConnection1
    '
    'SqlConnection1
    '
    Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
    Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
    '
    'SqlUpdateCommand1
    '
    Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
    Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PaymentType", System.Data.SqlDbType.NVarChar, 100, "PaymentType"), New System.Data.SqlClient.SqlParameter("@Original_PaymentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PaymentType", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@PaymentTypeID", System.Data.SqlDbType.Int, 4, "PaymentTypeID")})
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmdCancel.Location = New System.Drawing.Point(280, 536)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(128, 23)
    Me.cmdCancel.TabIndex = 4
    Me.cmdCancel.Text = "Cancel"
    '
    'daUserPickList
    '
    Me.daUserPickList.DeleteCommand = Me.SqlDeleteCommand12
    Me.daUserPickList.InsertCommand = Me.SqlInsertCommand21
    Me.daUserPickList.SelectCommand = Me.SqlSelectCommand25
    Me.daUserPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Username", "Username"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum")})})
    Me.daUserPickList.UpdateCommand = Me.SqlUpdateCommand12
    '
    'SqlDeleteCommand12
    '
    Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_" &
    "UserName OR @Original_UserName IS NULL AND UserName IS NULL)"
    Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
    Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
    '
    'SqlInsertCommand21
    '
    Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Us" &
    "ers WHERE (UserNum = @@IDENTITY)"
    Me.SqlInsertCommand21.Connection = Me.SqlConnection1
    Me.SqlInsertCommand21.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName")})
    '
    'SqlSelectCommand25
    '
    Me.SqlSelectCommand25.CommandText = "SELECT UserName, UserNum FROM Users"
    Me.SqlSelectCommand25.Connection = Me.SqlConnection1
    '
    'SqlUpdateCommand12
    '
    Me.SqlUpdateCommand12.CommandText = resources.GetString("SqlUpdateCommand12.CommandText")
    Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
    Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
    '
    'daRevenueItemPickList
    '
    Me.daRevenueItemPickList.DeleteCommand = Me.SqlCommand2
    Me.daRevenueItemPickList.InsertCommand = Me.SqlCommand3
    Me.daRevenueItemPickList.SelectCommand = Me.SqlSelectCommand1
    Me.daRevenueItemPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
    Me.daRevenueItemPickList.UpdateCommand = Me.SqlCommand4
    '
    'SqlCommand2
    '
    Me.SqlCommand2.CommandText = "DELETE FROM RevenueItems WHERE (ItemNum = @Original_ItemNum) AND (ItemName = @Ori" &
    "ginal_ItemName OR @Original_ItemName IS NULL AND ItemName IS NULL)"
    Me.SqlCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing)})
    '
    'SqlCommand3
    '
    Me.SqlCommand3.CommandText = "INSERT INTO RevenueItems(ItemName) VALUES (@ItemName); SELECT ItemNum, ItemName " &
    "FROM RevenueItems WHERE (ItemNum = @@IDENTITY)"
    Me.SqlCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName")})
    '
    'SqlSelectCommand1
    '
    Me.SqlSelectCommand1.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
    Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    '
    'SqlCommand4
    '
    Me.SqlCommand4.CommandText = resources.GetString("SqlCommand4.CommandText")
    Me.SqlCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemName", System.Data.SqlDbType.NVarChar, 100, "ItemName"), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum")})
    '
    'ContextMenu1
    '
    Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
    '
    'MenuItem1
    '
    Me.MenuItem1.Index = 0
    Me.MenuItem1.Text = "Remove Selected Line Item"
    '
    'frmOverPayDialog
    '
    Me.ClientSize = New System.Drawing.Size(753, 566)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.grpInvoice)
    Me.Controls.Add(Me.lblAmountRemaining)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.cmdSelect)
    Me.Controls.Add(Me.grpUnappliedPayment)
    Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(432, 600)
    Me.Name = "frmOverPayDialog"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Over Payment Actions"
    Me.GroupBox1.ResumeLayout(False)
    Me.grpInvoice.ResumeLayout(False)
    Me.grpInvoice.PerformLayout()
    CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DsInvoiceLineItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpUnappliedPayment.ResumeLayout(False)
    CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
