Partial Public Class frmPledgeMain
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPledgeMain))
        Me.Label16 = New System.Windows.Forms.Label
        Me.ddBillingCycle = New System.Windows.Forms.ComboBox
        Me.DsPledge1 = New Belbenix.dsPledge
        Me.txtProfileName = New System.Windows.Forms.TextBox
        Me.cmdProfileLookUp = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPledgeID = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCustom5 = New System.Windows.Forms.TextBox
        Me.txtCustom2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCustom3 = New System.Windows.Forms.TextBox
        Me.txtCustom4 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustom1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox
        Me.DsUserPickList1 = New Belbenix.dsUserPickList
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPledgeYears = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPledgeTotal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker
        Me.txtProfileID = New System.Windows.Forms.TextBox
        Me.ddNavigator = New System.Windows.Forms.ComboBox
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.daPledge = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlCommand4 = New System.Data.SqlClient.SqlCommand
        Me.SqlCommand5 = New System.Data.SqlClient.SqlCommand
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.dgBillings = New Xceed.Grid.GridControl
        Me.colASF = New Xceed.Grid.DataBoundColumn
        Me.colItemName = New Xceed.Grid.DataBoundColumn
        Me.colBillingID = New Xceed.Grid.DataBoundColumn
        Me.colProfileID = New Xceed.Grid.DataBoundColumn
        Me.colAnchorMonth = New Xceed.Grid.DataBoundColumn
        Me.colAnchorDay = New Xceed.Grid.DataBoundColumn
        Me.colStartingYear = New Xceed.Grid.DataBoundColumn
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn
        Me.colItemNum = New Xceed.Grid.DataBoundColumn
        Me.colQuantity = New Xceed.Grid.DataBoundColumn
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn
        Me.colBillingCycle = New Xceed.Grid.DataBoundColumn
        Me.colAmountPerCycle = New Xceed.Grid.DataBoundColumn
        Me.colYearlyAmount = New Xceed.Grid.DataBoundColumn
        Me.colNotes = New Xceed.Grid.DataBoundColumn
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn
        Me.colTaxable = New Xceed.Grid.DataBoundColumn
        Me.colDescr = New Xceed.Grid.DataBoundColumn
        Me.colOptions = New Xceed.Grid.DataBoundColumn
        Me.colAttention = New Xceed.Grid.DataBoundColumn
        Me.colInvoiceSeparately = New Xceed.Grid.DataBoundColumn
        Me.colBillManually = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_StartPeriodDay = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_EndPeriodDay = New Xceed.Grid.DataBoundColumn
        Me.colApplyDateDay = New Xceed.Grid.DataBoundColumn
        Me.colInactive = New Xceed.Grid.DataBoundColumn
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn
        Me.colBillingExpires = New Xceed.Grid.DataBoundColumn
        Me.colBillingExpireDate = New Xceed.Grid.DataBoundColumn
        Me.colContract = New Xceed.Grid.DataBoundColumn
        Me.colFairShare = New Xceed.Grid.DataBoundColumn
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BillingID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AnchorMonth = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AnchorDay = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1StartingYear = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Quantity = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BillingCycle = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AmountPerCycle = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1YearlyAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Options = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Attention = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1InvoiceSeparately = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BillManually = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ServicePeriod_StartPeriodDay = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ServicePeriod_EndPeriodDay = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ApplyDateDay = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BillingExpires = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1BillingExpireDate = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Contract = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1FairShare = New Xceed.Grid.DataCell
        Me.DsBillingSelector1 = New Belbenix.dsBillingSelector
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BillingID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AnchorMonth = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AnchorDay = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1StartingYear = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Quantity = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BillingCycle = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AmountPerCycle = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1YearlyAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Options = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Attention = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1InvoiceSeparately = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BillManually = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ApplyDateDay = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BillingExpires = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1BillingExpireDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Contract = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1FairShare = New Xceed.Grid.ColumnManagerCell
        Me.lnkCreateBillingRecords = New System.Windows.Forms.LinkLabel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dgLineItems = New Xceed.Grid.GridControl
        Me.DataBoundColumn1 = New Xceed.Grid.DataBoundColumn
        Me.colUsername = New Xceed.Grid.DataBoundColumn
        Me.colLineItemID = New Xceed.Grid.DataBoundColumn
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn
        Me.colItem = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn2 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn3 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn4 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn5 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn6 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn7 = New Xceed.Grid.DataBoundColumn
        Me.colAmount1 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn8 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn9 = New Xceed.Grid.DataBoundColumn
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn
        Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn
        Me.DataBoundColumn10 = New Xceed.Grid.DataBoundColumn
        Me.colApplyDate1 = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn
        Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn
        Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn
        Me.colTotalPaid = New Xceed.Grid.DataBoundColumn
        Me.colPaymentApplyDate = New Xceed.Grid.DataBoundColumn
        Me.colPaymentType = New Xceed.Grid.DataBoundColumn
        Me.colBillingID1 = New Xceed.Grid.DataBoundColumn
        Me.colProjectID = New Xceed.Grid.DataBoundColumn
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn
        Me.coleCommerceItemID = New Xceed.Grid.DataBoundColumn
        Me.colPosted = New Xceed.Grid.DataBoundColumn
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn
        Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn
        Me.colPostedBy = New Xceed.Grid.DataBoundColumn
        Me.colSalesID = New Xceed.Grid.DataBoundColumn
        Me.colTaxAppliedToLineItemID = New Xceed.Grid.DataBoundColumn
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2ItemName = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Username = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2LineItemID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2InvoiceNum = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Item = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ItemNum = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2UnitPrice = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Quantity = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2BasePrice = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2FlatFee = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Descr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Amount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Taxable = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Options = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ChangedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2SoldBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ApplyDate = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ServicePeriod_StartPeriod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ServicePeriod_EndPeriod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2CommissionPercent = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2CommissionAmount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2EventSignUpID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2BillingID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ProjectID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PledgeID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2eCommerceItemID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Posted = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2DatePosted = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Batch_Creation = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Batch_Posting = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PostedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2SalesID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2TotalPaid = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2TaxAppliedToLineItemID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PaymentApplyDate = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PaymentType = New Xceed.Grid.DataCell
        Me.DsInvoiceLineItem1 = New Belbenix.dsInvoiceLineItem
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2ItemName = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Username = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2LineItemID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2InvoiceNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Item = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ItemNum = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2UnitPrice = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Quantity = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2BasePrice = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2FlatFee = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Descr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Amount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Taxable = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Options = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ChangedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2SoldBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2TotalPaid = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ApplyDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2CommissionPercent = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2CommissionAmount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2EventSignUpID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2BillingID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ProjectID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PledgeID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2eCommerceItemID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Posted = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2DatePosted = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Batch_Creation = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Batch_Posting = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PostedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2SalesID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2TaxAppliedToLineItemID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PaymentApplyDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PaymentType = New Xceed.Grid.ColumnManagerCell
        Me.Label18 = New System.Windows.Forms.Label
        Me.daBillingSelector = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand6 = New System.Data.SqlClient.SqlCommand
        Me.ddPledgeLevel = New System.Windows.Forms.ComboBox
        Me.daInvoiceLineItem = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlCommand7 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.txtPledgeCampaignID = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblAmountPerCycle = New System.Windows.Forms.Label
        Me.tbAmountPerCycle = New System.Windows.Forms.TextBox
        Me.lblAmountPaid = New System.Windows.Forms.Label
        Me.lblAmountDue = New System.Windows.Forms.Label
        Me.tbAmountPaid = New System.Windows.Forms.TextBox
        Me.tbAmountDue = New System.Windows.Forms.TextBox
        CType(Me.DsPledge1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgBillings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBillingSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsInvoiceLineItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(326, 183)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "Billing Cycle"
        '
        'ddBillingCycle
        '
        Me.ddBillingCycle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.BillingCycle", True))
        Me.ddBillingCycle.Items.AddRange(New Object() {"Every 12 Months", "Every 6 Months", "Every 3 Months", "Every Month"})
        Me.ddBillingCycle.Location = New System.Drawing.Point(326, 199)
        Me.ddBillingCycle.Name = "ddBillingCycle"
        Me.ddBillingCycle.Size = New System.Drawing.Size(184, 22)
        Me.ddBillingCycle.TabIndex = 8
        '
        'DsPledge1
        '
        Me.DsPledge1.DataSetName = "dsPledge"
        Me.DsPledge1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPledge1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtProfileName
        '
        Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProfileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileName.Location = New System.Drawing.Point(142, 55)
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.ReadOnly = True
        Me.txtProfileName.Size = New System.Drawing.Size(464, 15)
        Me.txtProfileName.TabIndex = 85
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(102, 55)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 1
        Me.cmdProfileLookUp.Text = "..."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(560, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "Pledge ID"
        '
        'txtPledgeID
        '
        Me.txtPledgeID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPledgeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.PledgeID", True))
        Me.txtPledgeID.Location = New System.Drawing.Point(648, 32)
        Me.txtPledgeID.Name = "txtPledgeID"
        Me.txtPledgeID.ReadOnly = True
        Me.txtPledgeID.Size = New System.Drawing.Size(104, 15)
        Me.txtPledgeID.TabIndex = 82
        Me.txtPledgeID.Text = "0"
        Me.txtPledgeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtCustom5)
        Me.GroupBox1.Controls.Add(Me.txtCustom2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtCustom3)
        Me.GroupBox1.Controls.Add(Me.txtCustom4)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtCustom1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(715, 104)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Custom Information"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 16)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Custom 2"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(488, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Custom 5"
        '
        'txtCustom5
        '
        Me.txtCustom5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Custom5", True))
        Me.txtCustom5.Location = New System.Drawing.Point(488, 32)
        Me.txtCustom5.MaxLength = 50
        Me.txtCustom5.Name = "txtCustom5"
        Me.txtCustom5.Size = New System.Drawing.Size(224, 22)
        Me.txtCustom5.TabIndex = 26
        '
        'txtCustom2
        '
        Me.txtCustom2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Custom2", True))
        Me.txtCustom2.Location = New System.Drawing.Point(8, 72)
        Me.txtCustom2.MaxLength = 50
        Me.txtCustom2.Name = "txtCustom2"
        Me.txtCustom2.Size = New System.Drawing.Size(224, 22)
        Me.txtCustom2.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(248, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Custom 3"
        '
        'txtCustom3
        '
        Me.txtCustom3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Custom3", True))
        Me.txtCustom3.Location = New System.Drawing.Point(248, 32)
        Me.txtCustom3.MaxLength = 50
        Me.txtCustom3.Name = "txtCustom3"
        Me.txtCustom3.Size = New System.Drawing.Size(224, 22)
        Me.txtCustom3.TabIndex = 22
        '
        'txtCustom4
        '
        Me.txtCustom4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Custom4", True))
        Me.txtCustom4.Location = New System.Drawing.Point(248, 72)
        Me.txtCustom4.MaxLength = 50
        Me.txtCustom4.Name = "txtCustom4"
        Me.txtCustom4.Size = New System.Drawing.Size(224, 22)
        Me.txtCustom4.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(248, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Custom 4"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Custom 1"
        '
        'txtCustom1
        '
        Me.txtCustom1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Custom1", True))
        Me.txtCustom1.Location = New System.Drawing.Point(8, 32)
        Me.txtCustom1.MaxLength = 50
        Me.txtCustom1.Name = "txtCustom1"
        Me.txtCustom1.Size = New System.Drawing.Size(224, 22)
        Me.txtCustom1.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(14, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 16)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AcceptsTab = True
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.Notes", True))
        Me.txtNotes.Location = New System.Drawing.Point(14, 271)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(732, 29)
        Me.txtNotes.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(518, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Assigned To"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(14, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(288, 16)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "Pledge Revenue Item"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsPledge1, "Pledge.ItemNum", True))
        Me.ddRevenueItem.DataSource = Me.DsRevenueItemPickList1
        Me.ddRevenueItem.DisplayMember = "RevenueItems.ItemName"
        Me.ddRevenueItem.Location = New System.Drawing.Point(14, 199)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(296, 22)
        Me.ddRevenueItem.TabIndex = 7
        Me.ddRevenueItem.ValueMember = "RevenueItems.ItemNum"
        '
        'DsRevenueItemPickList1
        '
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsPledge1, "Pledge.AssignedTo", True))
        Me.ddAssignedTo.DataSource = Me.DsUserPickList1
        Me.ddAssignedTo.DisplayMember = "Users.UserName"
        Me.ddAssignedTo.Location = New System.Drawing.Point(518, 199)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(232, 22)
        Me.ddAssignedTo.TabIndex = 9
        Me.ddAssignedTo.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(174, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Pledge Years"
        '
        'txtPledgeYears
        '
        Me.txtPledgeYears.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.PledgeYears", True))
        Me.txtPledgeYears.Location = New System.Drawing.Point(174, 151)
        Me.txtPledgeYears.Name = "txtPledgeYears"
        Me.txtPledgeYears.Size = New System.Drawing.Size(136, 22)
        Me.txtPledgeYears.TabIndex = 5
        Me.txtPledgeYears.Text = "0"
        Me.txtPledgeYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(14, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Pledge Amount Total"
        '
        'txtPledgeTotal
        '
        Me.txtPledgeTotal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.PledgeTotal", True))
        Me.txtPledgeTotal.Location = New System.Drawing.Point(14, 151)
        Me.txtPledgeTotal.Name = "txtPledgeTotal"
        Me.txtPledgeTotal.Size = New System.Drawing.Size(144, 22)
        Me.txtPledgeTotal.TabIndex = 4
        Me.txtPledgeTotal.Text = "0"
        Me.txtPledgeTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(326, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Pledge Level"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(150, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "End Date"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Start Date"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "ProfileID"
        '
        'dteEndDate
        '
        Me.dteEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsPledge1, "Pledge.EndDate", True))
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(150, 103)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(112, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'dteStartDate
        '
        Me.dteStartDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsPledge1, "Pledge.StartDate", True))
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(14, 103)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'txtProfileID
        '
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.ProfileID", True))
        Me.txtProfileID.Location = New System.Drawing.Point(14, 55)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(88, 22)
        Me.txtProfileID.TabIndex = 0
        Me.txtProfileID.Text = "0"
        '
        'ddNavigator
        '
        Me.ddNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddNavigator.DataSource = Me.DsPledge1
        Me.ddNavigator.DisplayMember = "Pledge.PledgeLevel"
        Me.ddNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddNavigator.Location = New System.Drawing.Point(168, 0)
        Me.ddNavigator.MaxDropDownItems = 25
        Me.ddNavigator.Name = "ddNavigator"
        Me.ddNavigator.Size = New System.Drawing.Size(432, 24)
        Me.ddNavigator.TabIndex = 95
        Me.ddNavigator.ValueMember = "Pledge.PledgeID"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(56, 25)
        Me.cmdNew.TabIndex = 92
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(56, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(56, 25)
        Me.cmdSave.TabIndex = 94
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(112, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(56, 25)
        Me.cmdDelete.TabIndex = 93
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(720, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 23)
        Me.cmdLast.TabIndex = 91
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(680, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 23)
        Me.cmdNext.TabIndex = 90
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(640, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 23)
        Me.cmdPrevious.TabIndex = 89
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(600, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 23)
        Me.cmdFirst.TabIndex = 88
        Me.cmdFirst.Text = "<<"
        '
        'daPledge
        '
        Me.daPledge.DeleteCommand = Me.SqlDeleteCommand1
        Me.daPledge.InsertCommand = Me.SqlInsertCommand1
        Me.daPledge.SelectCommand = Me.SqlSelectCommand1
        Me.daPledge.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Pledge", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PledgeID", "PledgeID"), New System.Data.Common.DataColumnMapping("PledgeCampaignID", "PledgeCampaignID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("PledgeLevel", "PledgeLevel"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("PledgeTotal", "PledgeTotal"), New System.Data.Common.DataColumnMapping("PledgeYears", "PledgeYears"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("BillingCycle", "BillingCycle"), New System.Data.Common.DataColumnMapping("Custom1", "Custom1"), New System.Data.Common.DataColumnMapping("Custom2", "Custom2"), New System.Data.Common.DataColumnMapping("Custom3", "Custom3"), New System.Data.Common.DataColumnMapping("Custom4", "Custom4"), New System.Data.Common.DataColumnMapping("Custom5", "Custom5")})})
        Me.daPledge.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_PledgeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BillingCycle", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingCycle", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom3", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom4", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom5", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeLevel", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeLevel", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeTotal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeTotal", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeYears", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeYears", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PledgeCampaignID", System.Data.SqlDbType.Int, 4, "PledgeCampaignID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@PledgeLevel", System.Data.SqlDbType.NVarChar, 50, "PledgeLevel"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@PledgeTotal", System.Data.SqlDbType.Float, 8, "PledgeTotal"), New System.Data.SqlClient.SqlParameter("@PledgeYears", System.Data.SqlDbType.Float, 8, "PledgeYears"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@BillingCycle", System.Data.SqlDbType.NVarChar, 50, "BillingCycle"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 50, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 50, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 50, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 50, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 50, "Custom5")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@PledgeCampaignID", System.Data.SqlDbType.Int, 4, "PledgeCampaignID"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@PledgeLevel", System.Data.SqlDbType.NVarChar, 50, "PledgeLevel"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.Int, 4, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@PledgeTotal", System.Data.SqlDbType.Float, 8, "PledgeTotal"), New System.Data.SqlClient.SqlParameter("@PledgeYears", System.Data.SqlDbType.Float, 8, "PledgeYears"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@BillingCycle", System.Data.SqlDbType.NVarChar, 50, "BillingCycle"), New System.Data.SqlClient.SqlParameter("@Custom1", System.Data.SqlDbType.NVarChar, 50, "Custom1"), New System.Data.SqlClient.SqlParameter("@Custom2", System.Data.SqlDbType.NVarChar, 50, "Custom2"), New System.Data.SqlClient.SqlParameter("@Custom3", System.Data.SqlDbType.NVarChar, 50, "Custom3"), New System.Data.SqlClient.SqlParameter("@Custom4", System.Data.SqlDbType.NVarChar, 50, "Custom4"), New System.Data.SqlClient.SqlParameter("@Custom5", System.Data.SqlDbType.NVarChar, 50, "Custom5"), New System.Data.SqlClient.SqlParameter("@Original_PledgeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BillingCycle", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BillingCycle", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom3", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom3", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom4", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom4", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Custom5", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Custom5", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeCampaignID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeCampaignID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeLevel", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeLevel", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeTotal", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeTotal", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_PledgeYears", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PledgeYears", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@PledgeID", System.Data.SqlDbType.Int, 4, "PledgeID")})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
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
        Me.SqlCommand3.CommandText = "INSERT INTO RevenueItems(ItemName) VALUES (@ItemName); SELECT ItemNum, ItemName " & _
            "FROM RevenueItems WHERE (ItemNum = @@IDENTITY)"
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
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_" & _
            "UserName OR @Original_UserName IS NULL AND UserName IS NULL)"
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Us" & _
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
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(16, 306)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(732, 234)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(724, 207)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Custom Information"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.dgBillings)
        Me.TabPage2.Controls.Add(Me.lnkCreateBillingRecords)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(724, 208)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Billing Items"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 16)
        Me.Label17.TabIndex = 97
        Me.Label17.Text = "Billing Items"
        '
        'dgBillings
        '
        Me.dgBillings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBillings.Columns.Add(Me.colASF)
        Me.dgBillings.Columns.Add(Me.colItemName)
        Me.dgBillings.Columns.Add(Me.colBillingID)
        Me.dgBillings.Columns.Add(Me.colProfileID)
        Me.dgBillings.Columns.Add(Me.colAnchorMonth)
        Me.dgBillings.Columns.Add(Me.colAnchorDay)
        Me.dgBillings.Columns.Add(Me.colStartingYear)
        Me.dgBillings.Columns.Add(Me.colRevenueItem)
        Me.dgBillings.Columns.Add(Me.colItemNum)
        Me.dgBillings.Columns.Add(Me.colQuantity)
        Me.dgBillings.Columns.Add(Me.colUnitPrice)
        Me.dgBillings.Columns.Add(Me.colBasePrice)
        Me.dgBillings.Columns.Add(Me.colFlatFee)
        Me.dgBillings.Columns.Add(Me.colBillingCycle)
        Me.dgBillings.Columns.Add(Me.colAmountPerCycle)
        Me.dgBillings.Columns.Add(Me.colYearlyAmount)
        Me.dgBillings.Columns.Add(Me.colNotes)
        Me.dgBillings.Columns.Add(Me.colDateCreated)
        Me.dgBillings.Columns.Add(Me.colDateChanged)
        Me.dgBillings.Columns.Add(Me.colChangedBy)
        Me.dgBillings.Columns.Add(Me.colSoldBy)
        Me.dgBillings.Columns.Add(Me.colTaxable)
        Me.dgBillings.Columns.Add(Me.colDescr)
        Me.dgBillings.Columns.Add(Me.colOptions)
        Me.dgBillings.Columns.Add(Me.colAttention)
        Me.dgBillings.Columns.Add(Me.colInvoiceSeparately)
        Me.dgBillings.Columns.Add(Me.colBillManually)
        Me.dgBillings.Columns.Add(Me.colServicePeriod_StartPeriodDay)
        Me.dgBillings.Columns.Add(Me.colServicePeriod_EndPeriodDay)
        Me.dgBillings.Columns.Add(Me.colApplyDateDay)
        Me.dgBillings.Columns.Add(Me.colInactive)
        Me.dgBillings.Columns.Add(Me.colDateInactive)
        Me.dgBillings.Columns.Add(Me.colBillingExpires)
        Me.dgBillings.Columns.Add(Me.colBillingExpireDate)
        Me.dgBillings.Columns.Add(Me.colContract)
        Me.dgBillings.Columns.Add(Me.colFairShare)
        Me.dgBillings.ContextMenu = Me.ContextMenu1
        Me.dgBillings.DataMember = "Billing"
        Me.dgBillings.DataRowTemplate = Me.dataRowTemplate1
        Me.dgBillings.DataSource = Me.DsBillingSelector1
        Me.dgBillings.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgBillings.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgBillings.Location = New System.Drawing.Point(8, 24)
        Me.dgBillings.Name = "dgBillings"
        Me.dgBillings.ReadOnly = True
        Me.dgBillings.Size = New System.Drawing.Size(712, 176)
        Me.dgBillings.TabIndex = 0
        '
        'colASF
        '
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 224
        Me.colASF.Initialize("ASF")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 1
        Me.colItemName.Width = 214
        Me.colItemName.Initialize("ItemName")
        '
        'colBillingID
        '
        Me.colBillingID.Title = "Billing ID"
        Me.colBillingID.VisibleIndex = 5
        Me.colBillingID.Width = 111
        Me.colBillingID.Initialize("BillingID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 6
        Me.colProfileID.Initialize("ProfileID")
        '
        'colAnchorMonth
        '
        Me.colAnchorMonth.Title = "Anchor Month"
        Me.colAnchorMonth.VisibleIndex = 7
        Me.colAnchorMonth.Initialize("AnchorMonth")
        '
        'colAnchorDay
        '
        Me.colAnchorDay.Title = "Anchor Day"
        Me.colAnchorDay.VisibleIndex = 8
        Me.colAnchorDay.Initialize("AnchorDay")
        '
        'colStartingYear
        '
        Me.colStartingYear.Title = "Starting Year"
        Me.colStartingYear.VisibleIndex = 9
        Me.colStartingYear.Initialize("StartingYear")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "RevenueItem"
        Me.colRevenueItem.Visible = False
        Me.colRevenueItem.VisibleIndex = 10
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.Visible = False
        Me.colItemNum.VisibleIndex = 11
        Me.colItemNum.Initialize("ItemNum")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 12
        Me.colQuantity.Initialize("Quantity")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 13
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colBasePrice
        '
        Me.colBasePrice.Title = "Base Price"
        Me.colBasePrice.VisibleIndex = 14
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.Title = "Flat Fee"
        Me.colFlatFee.VisibleIndex = 15
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colBillingCycle
        '
        Me.colBillingCycle.Title = "Billing Cycle"
        Me.colBillingCycle.VisibleIndex = 4
        Me.colBillingCycle.Width = 147
        Me.colBillingCycle.Initialize("BillingCycle")
        '
        'colAmountPerCycle
        '
        Me.colAmountPerCycle.Title = "Amount Per Cycle"
        Me.colAmountPerCycle.VisibleIndex = 2
        Me.colAmountPerCycle.Width = 149
        Me.colAmountPerCycle.Initialize("AmountPerCycle")
        '
        'colYearlyAmount
        '
        Me.colYearlyAmount.Title = "Yearly Amount"
        Me.colYearlyAmount.VisibleIndex = 3
        Me.colYearlyAmount.Width = 138
        Me.colYearlyAmount.Initialize("YearlyAmount")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 16
        Me.colNotes.Width = 377
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 17
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 18
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 19
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 20
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 21
        Me.colTaxable.Initialize("Taxable")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 22
        Me.colDescr.Width = 283
        Me.colDescr.Initialize("Descr")
        '
        'colOptions
        '
        Me.colOptions.Title = "Options"
        Me.colOptions.VisibleIndex = 23
        Me.colOptions.Width = 252
        Me.colOptions.Initialize("Options")
        '
        'colAttention
        '
        Me.colAttention.Title = "Attention"
        Me.colAttention.VisibleIndex = 24
        Me.colAttention.Initialize("Attention")
        '
        'colInvoiceSeparately
        '
        Me.colInvoiceSeparately.Title = "Invoice Separately"
        Me.colInvoiceSeparately.VisibleIndex = 25
        Me.colInvoiceSeparately.Width = 156
        Me.colInvoiceSeparately.Initialize("InvoiceSeparately")
        '
        'colBillManually
        '
        Me.colBillManually.Title = "Bill Manually"
        Me.colBillManually.VisibleIndex = 26
        Me.colBillManually.Initialize("BillManually")
        '
        'colServicePeriod_StartPeriodDay
        '
        Me.colServicePeriod_StartPeriodDay.Title = "Service Period Start Period Day"
        Me.colServicePeriod_StartPeriodDay.VisibleIndex = 27
        Me.colServicePeriod_StartPeriodDay.Width = 217
        Me.colServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        '
        'colServicePeriod_EndPeriodDay
        '
        Me.colServicePeriod_EndPeriodDay.Title = "Service Period End Period Day"
        Me.colServicePeriod_EndPeriodDay.VisibleIndex = 28
        Me.colServicePeriod_EndPeriodDay.Width = 205
        Me.colServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        '
        'colApplyDateDay
        '
        Me.colApplyDateDay.Title = "ApplyDateDay"
        Me.colApplyDateDay.Visible = False
        Me.colApplyDateDay.VisibleIndex = 29
        Me.colApplyDateDay.Initialize("ApplyDateDay")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 30
        Me.colInactive.Initialize("Inactive")
        '
        'colDateInactive
        '
        Me.colDateInactive.Title = "Date Inactive"
        Me.colDateInactive.VisibleIndex = 31
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colBillingExpires
        '
        Me.colBillingExpires.Title = "Billing Expires"
        Me.colBillingExpires.VisibleIndex = 32
        Me.colBillingExpires.Width = 176
        Me.colBillingExpires.Initialize("BillingExpires")
        '
        'colBillingExpireDate
        '
        Me.colBillingExpireDate.FormatSpecifier = "d"
        Me.colBillingExpireDate.Title = "Billing Expire Date"
        Me.colBillingExpireDate.VisibleIndex = 33
        Me.colBillingExpireDate.Width = 173
        Me.colBillingExpireDate.Initialize("BillingExpireDate")
        '
        'colContract
        '
        Me.colContract.Title = "Contract"
        Me.colContract.VisibleIndex = 34
        Me.colContract.Width = 615
        Me.colContract.Initialize("Contract")
        '
        'colFairShare
        '
        Me.colFairShare.Title = "FairShare"
        Me.colFairShare.Visible = False
        Me.colFairShare.VisibleIndex = 35
        Me.colFairShare.Initialize("FairShare")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Profiles"
        '
        'dataRowTemplate1
        '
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
        'ColumnManagerRow1
        '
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
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1ItemName
        '
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow1BillingID
        '
        Me.cellColumnManagerRow1BillingID.Initialize("BillingID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1AnchorMonth
        '
        Me.cellColumnManagerRow1AnchorMonth.Initialize("AnchorMonth")
        '
        'cellColumnManagerRow1AnchorDay
        '
        Me.cellColumnManagerRow1AnchorDay.Initialize("AnchorDay")
        '
        'cellColumnManagerRow1StartingYear
        '
        Me.cellColumnManagerRow1StartingYear.Initialize("StartingYear")
        '
        'cellColumnManagerRow1RevenueItem
        '
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1Quantity
        '
        Me.cellColumnManagerRow1Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow1UnitPrice
        '
        Me.cellColumnManagerRow1UnitPrice.Initialize("UnitPrice")
        '
        'cellColumnManagerRow1BasePrice
        '
        Me.cellColumnManagerRow1BasePrice.Initialize("BasePrice")
        '
        'cellColumnManagerRow1FlatFee
        '
        Me.cellColumnManagerRow1FlatFee.Initialize("FlatFee")
        '
        'cellColumnManagerRow1BillingCycle
        '
        Me.cellColumnManagerRow1BillingCycle.Initialize("BillingCycle")
        '
        'cellColumnManagerRow1AmountPerCycle
        '
        Me.cellColumnManagerRow1AmountPerCycle.Initialize("AmountPerCycle")
        '
        'cellColumnManagerRow1YearlyAmount
        '
        Me.cellColumnManagerRow1YearlyAmount.Initialize("YearlyAmount")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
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
        'cellColumnManagerRow1Taxable
        '
        Me.cellColumnManagerRow1Taxable.Initialize("Taxable")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1Options
        '
        Me.cellColumnManagerRow1Options.Initialize("Options")
        '
        'cellColumnManagerRow1Attention
        '
        Me.cellColumnManagerRow1Attention.Initialize("Attention")
        '
        'cellColumnManagerRow1InvoiceSeparately
        '
        Me.cellColumnManagerRow1InvoiceSeparately.Initialize("InvoiceSeparately")
        '
        'cellColumnManagerRow1BillManually
        '
        Me.cellColumnManagerRow1BillManually.Initialize("BillManually")
        '
        'cellColumnManagerRow1ServicePeriod_StartPeriodDay
        '
        Me.cellColumnManagerRow1ServicePeriod_StartPeriodDay.Initialize("ServicePeriod_StartPeriodDay")
        '
        'cellColumnManagerRow1ServicePeriod_EndPeriodDay
        '
        Me.cellColumnManagerRow1ServicePeriod_EndPeriodDay.Initialize("ServicePeriod_EndPeriodDay")
        '
        'cellColumnManagerRow1ApplyDateDay
        '
        Me.cellColumnManagerRow1ApplyDateDay.Initialize("ApplyDateDay")
        '
        'cellColumnManagerRow1Inactive
        '
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        '
        'cellColumnManagerRow1DateInactive
        '
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow1BillingExpires
        '
        Me.cellColumnManagerRow1BillingExpires.Initialize("BillingExpires")
        '
        'cellColumnManagerRow1BillingExpireDate
        '
        Me.cellColumnManagerRow1BillingExpireDate.Initialize("BillingExpireDate")
        '
        'cellColumnManagerRow1Contract
        '
        Me.cellColumnManagerRow1Contract.Initialize("Contract")
        '
        'cellColumnManagerRow1FairShare
        '
        Me.cellColumnManagerRow1FairShare.Initialize("FairShare")
        '
        'lnkCreateBillingRecords
        '
        Me.lnkCreateBillingRecords.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkCreateBillingRecords.DisabledLinkColor = System.Drawing.Color.Blue
        Me.lnkCreateBillingRecords.Location = New System.Drawing.Point(536, 8)
        Me.lnkCreateBillingRecords.Name = "lnkCreateBillingRecords"
        Me.lnkCreateBillingRecords.Size = New System.Drawing.Size(184, 16)
        Me.lnkCreateBillingRecords.TabIndex = 96
        Me.lnkCreateBillingRecords.TabStop = True
        Me.lnkCreateBillingRecords.Text = "Create Billing Records"
        Me.lnkCreateBillingRecords.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lnkCreateBillingRecords.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgLineItems)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(724, 208)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Invoices"
        '
        'dgLineItems
        '
        Me.dgLineItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn1)
        Me.dgLineItems.Columns.Add(Me.colUsername)
        Me.dgLineItems.Columns.Add(Me.colLineItemID)
        Me.dgLineItems.Columns.Add(Me.colInvoiceNum)
        Me.dgLineItems.Columns.Add(Me.colItem)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn2)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn3)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn4)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn5)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn6)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn7)
        Me.dgLineItems.Columns.Add(Me.colAmount1)
        Me.dgLineItems.Columns.Add(Me.colTotalPaid)
        Me.dgLineItems.Columns.Add(Me.colPaymentApplyDate)
        Me.dgLineItems.Columns.Add(Me.colPaymentType)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn8)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn9)
        Me.dgLineItems.Columns.Add(Me.colDateCreated1)
        Me.dgLineItems.Columns.Add(Me.colDateChanged1)
        Me.dgLineItems.Columns.Add(Me.colChangedBy1)
        Me.dgLineItems.Columns.Add(Me.DataBoundColumn10)
        Me.dgLineItems.Columns.Add(Me.colApplyDate1)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgLineItems.Columns.Add(Me.colCommissionPercent)
        Me.dgLineItems.Columns.Add(Me.colCommissionAmount)
        Me.dgLineItems.Columns.Add(Me.colEventSignUpID)
        Me.dgLineItems.Columns.Add(Me.colBillingID1)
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
        Me.dgLineItems.ContextMenu = Me.ContextMenu2
        Me.dgLineItems.DataMember = "InvoiceLineItem"
        Me.dgLineItems.DataRowTemplate = Me.dataRowTemplate2
        Me.dgLineItems.DataSource = Me.DsInvoiceLineItem1
        Me.dgLineItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgLineItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgLineItems.Location = New System.Drawing.Point(8, 24)
        Me.dgLineItems.Name = "dgLineItems"
        Me.dgLineItems.ReadOnly = True
        Me.dgLineItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgLineItems.Size = New System.Drawing.Size(712, 176)
        Me.dgLineItems.TabIndex = 122
        '
        'DataBoundColumn1
        '
        Me.DataBoundColumn1.ReadOnly = True
        Me.DataBoundColumn1.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn1.Title = "Revenue Item"
        Me.DataBoundColumn1.VisibleIndex = 0
        Me.DataBoundColumn1.Width = 329
        Me.DataBoundColumn1.Initialize("ItemName")
        '
        'colUsername
        '
        Me.colUsername.ReadOnly = True
        Me.colUsername.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUsername.Title = "Sold By"
        Me.colUsername.VisibleIndex = 20
        Me.colUsername.Width = 165
        Me.colUsername.Initialize("Username")
        '
        'colLineItemID
        '
        Me.colLineItemID.ReadOnly = True
        Me.colLineItemID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLineItemID.Title = "LineItemID"
        Me.colLineItemID.VisibleIndex = 7
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.ReadOnly = True
        Me.colInvoiceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.Visible = True
        Me.colInvoiceNum.VisibleIndex = 8
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colItem
        '
        Me.colItem.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItem.Title = "Item"
        Me.colItem.Visible = False
        Me.colItem.VisibleIndex = 9
        Me.colItem.Initialize("Item")
        '
        'DataBoundColumn2
        '
        Me.DataBoundColumn2.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn2.Title = "Revenue Item Num"
        Me.DataBoundColumn2.VisibleIndex = 3
        Me.DataBoundColumn2.Width = 138
        Me.DataBoundColumn2.Initialize("ItemNum")
        '
        'DataBoundColumn3
        '
        Me.DataBoundColumn3.FormatSpecifier = "c"
        Me.DataBoundColumn3.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn3.Title = "Unit Price"
        Me.DataBoundColumn3.VisibleIndex = 10
        Me.DataBoundColumn3.Width = 132
        Me.DataBoundColumn3.Initialize("UnitPrice")
        '
        'DataBoundColumn4
        '
        Me.DataBoundColumn4.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn4.Title = "Quantity"
        Me.DataBoundColumn4.VisibleIndex = 11
        Me.DataBoundColumn4.Width = 145
        Me.DataBoundColumn4.Initialize("Quantity")
        '
        'DataBoundColumn5
        '
        Me.DataBoundColumn5.FormatSpecifier = "c"
        Me.DataBoundColumn5.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn5.Title = "Base Price"
        Me.DataBoundColumn5.VisibleIndex = 12
        Me.DataBoundColumn5.Width = 152
        Me.DataBoundColumn5.Initialize("BasePrice")
        '
        'DataBoundColumn6
        '
        Me.DataBoundColumn6.FormatSpecifier = "c"
        Me.DataBoundColumn6.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn6.Title = "Flat Fee"
        Me.DataBoundColumn6.VisibleIndex = 13
        Me.DataBoundColumn6.Width = 145
        Me.DataBoundColumn6.Initialize("FlatFee")
        '
        'DataBoundColumn7
        '
        Me.DataBoundColumn7.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn7.Title = "Description"
        Me.DataBoundColumn7.VisibleIndex = 4
        Me.DataBoundColumn7.Width = 431
        Me.DataBoundColumn7.Initialize("Descr")
        '
        'colAmount1
        '
        Me.colAmount1.FormatSpecifier = "c"
        Me.colAmount1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount1.Title = "Amount"
        Me.colAmount1.VisibleIndex = 2
        Me.colAmount1.Width = 135
        Me.colAmount1.Initialize("Amount")
        '
        'DataBoundColumn8
        '
        Me.DataBoundColumn8.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn8.Title = "Taxable"
        Me.DataBoundColumn8.VisibleIndex = 14
        Me.DataBoundColumn8.Initialize("Taxable")
        '
        'DataBoundColumn9
        '
        Me.DataBoundColumn9.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn9.Title = "Options"
        Me.DataBoundColumn9.VisibleIndex = 15
        Me.DataBoundColumn9.Width = 341
        Me.DataBoundColumn9.Initialize("Options")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.FormatSpecifier = "d"
        Me.colDateCreated1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated1.Title = "Date Created"
        Me.colDateCreated1.Visible = False
        Me.colDateCreated1.VisibleIndex = 16
        Me.colDateCreated1.Initialize("DateCreated")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.FormatSpecifier = "d"
        Me.colDateChanged1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged1.Title = "Date Changed"
        Me.colDateChanged1.Visible = False
        Me.colDateChanged1.VisibleIndex = 17
        Me.colDateChanged1.Initialize("DateChanged")
        '
        'colChangedBy1
        '
        Me.colChangedBy1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy1.Title = "Changed By"
        Me.colChangedBy1.Visible = False
        Me.colChangedBy1.VisibleIndex = 18
        Me.colChangedBy1.Initialize("ChangedBy")
        '
        'DataBoundColumn10
        '
        Me.DataBoundColumn10.SortDirection = Xceed.Grid.SortDirection.None
        Me.DataBoundColumn10.Title = "SoldBy"
        Me.DataBoundColumn10.Visible = False
        Me.DataBoundColumn10.VisibleIndex = 19
        Me.DataBoundColumn10.Initialize("SoldBy")
        '
        'colApplyDate1
        '
        Me.colApplyDate1.FormatSpecifier = "d"
        Me.colApplyDate1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colApplyDate1.Title = "Apply Date"
        Me.colApplyDate1.VisibleIndex = 1
        Me.colApplyDate1.Width = 124
        Me.colApplyDate1.Initialize("ApplyDate")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 5
        Me.colServicePeriod_StartPeriod.Width = 208
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 6
        Me.colServicePeriod_EndPeriod.Width = 217
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCommissionPercent.Title = "Commission Percent"
        Me.colCommissionPercent.VisibleIndex = 21
        Me.colCommissionPercent.Width = 152
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.FormatSpecifier = "c"
        Me.colCommissionAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCommissionAmount.Title = "Commission Amount"
        Me.colCommissionAmount.VisibleIndex = 22
        Me.colCommissionAmount.Width = 166
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.ReadOnly = True
        Me.colEventSignUpID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.Visible = False
        Me.colEventSignUpID.VisibleIndex = 23
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colTotalPaid
        '
        Me.colTotalPaid.ReadOnly = True
        Me.colTotalPaid.FormatSpecifier = "c"
        Me.colTotalPaid.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTotalPaid.Title = "Amount Paid"
        Me.colTotalPaid.VisibleIndex = 3
        Me.colTotalPaid.Initialize("TotalPaid")
        '
        'colPaymentApplyDate
        '
        Me.colPaymentApplyDate.ReadOnly = True
        Me.colPaymentApplyDate.FormatSpecifier = "d"
        Me.colPaymentApplyDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPaymentApplyDate.Title = "Latest Payment Apply Date"
        Me.colPaymentApplyDate.VisibleIndex = 5
        Me.colPaymentApplyDate.Initialize("PaymentApplyDate")
        '
        'colPaymentType
        '
        Me.colPaymentType.ReadOnly = True
        Me.colPaymentType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPaymentType.Title = "Latest Payment Type"
        Me.colPaymentType.VisibleIndex = 6
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colBillingID1
        '
        Me.colBillingID1.Title = "BillingID"
        Me.colBillingID1.VisibleIndex = 24
        Me.colBillingID1.Initialize("BillingID")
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
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Select All"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "View Selected Invoices"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "Create Manual Pledge Invoice"
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ItemName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Username)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LineItemID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InvoiceNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Item)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ItemNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UnitPrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Quantity)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BasePrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FlatFee)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Descr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Amount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Taxable)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Options)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ChangedBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SoldBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ApplyDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ServicePeriod_StartPeriod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ServicePeriod_EndPeriod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommissionPercent)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommissionAmount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventSignUpID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BillingID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProjectID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PledgeID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2eCommerceItemID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Posted)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DatePosted)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Batch_Creation)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Batch_Posting)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PostedBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SalesID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TaxAppliedToLineItemID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TotalPaid)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentApplyDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentType)
        '
        'celldataRowTemplate2ItemName
        '
        Me.celldataRowTemplate2ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate2Username
        '
        Me.celldataRowTemplate2Username.Initialize("Username")
        '
        'celldataRowTemplate2LineItemID
        '
        Me.celldataRowTemplate2LineItemID.Initialize("LineItemID")
        '
        'celldataRowTemplate2InvoiceNum
        '
        Me.celldataRowTemplate2InvoiceNum.Initialize("InvoiceNum")
        '
        'celldataRowTemplate2Item
        '
        Me.celldataRowTemplate2Item.Initialize("Item")
        '
        'celldataRowTemplate2ItemNum
        '
        Me.celldataRowTemplate2ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate2UnitPrice
        '
        Me.celldataRowTemplate2UnitPrice.Initialize("UnitPrice")
        '
        'celldataRowTemplate2Quantity
        '
        Me.celldataRowTemplate2Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate2BasePrice
        '
        Me.celldataRowTemplate2BasePrice.Initialize("BasePrice")
        '
        'celldataRowTemplate2FlatFee
        '
        Me.celldataRowTemplate2FlatFee.Initialize("FlatFee")
        '
        'celldataRowTemplate2Descr
        '
        Me.celldataRowTemplate2Descr.Initialize("Descr")
        '
        'celldataRowTemplate2Amount
        '
        Me.celldataRowTemplate2Amount.Initialize("Amount")
        '
        'celldataRowTemplate2Taxable
        '
        Me.celldataRowTemplate2Taxable.Initialize("Taxable")
        '
        'celldataRowTemplate2Options
        '
        Me.celldataRowTemplate2Options.Initialize("Options")
        '
        'celldataRowTemplate2DateCreated
        '
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate2DateChanged
        '
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate2ChangedBy
        '
        Me.celldataRowTemplate2ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate2SoldBy
        '
        Me.celldataRowTemplate2SoldBy.Initialize("SoldBy")
        '
        'celldataRowTemplate2ApplyDate
        '
        Me.celldataRowTemplate2ApplyDate.Initialize("ApplyDate")
        '
        'celldataRowTemplate2ServicePeriod_StartPeriod
        '
        Me.celldataRowTemplate2ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'celldataRowTemplate2ServicePeriod_EndPeriod
        '
        Me.celldataRowTemplate2ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'celldataRowTemplate2CommissionPercent
        '
        Me.celldataRowTemplate2CommissionPercent.Initialize("CommissionPercent")
        '
        'celldataRowTemplate2CommissionAmount
        '
        Me.celldataRowTemplate2CommissionAmount.Initialize("CommissionAmount")
        '
        'celldataRowTemplate2EventSignUpID
        '
        Me.celldataRowTemplate2EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate2BillingID
        '
        Me.celldataRowTemplate2BillingID.Initialize("BillingID")
        '
        'celldataRowTemplate2ProjectID
        '
        Me.celldataRowTemplate2ProjectID.Initialize("ProjectID")
        '
        'celldataRowTemplate2PledgeID
        '
        Me.celldataRowTemplate2PledgeID.Initialize("PledgeID")
        '
        'celldataRowTemplate2eCommerceItemID
        '
        Me.celldataRowTemplate2eCommerceItemID.Initialize("eCommerceItemID")
        '
        'celldataRowTemplate2Posted
        '
        Me.celldataRowTemplate2Posted.Initialize("Posted")
        '
        'celldataRowTemplate2DatePosted
        '
        Me.celldataRowTemplate2DatePosted.Initialize("DatePosted")
        '
        'celldataRowTemplate2Batch_Creation
        '
        Me.celldataRowTemplate2Batch_Creation.Initialize("Batch_Creation")
        '
        'celldataRowTemplate2Batch_Posting
        '
        Me.celldataRowTemplate2Batch_Posting.Initialize("Batch_Posting")
        '
        'celldataRowTemplate2PostedBy
        '
        Me.celldataRowTemplate2PostedBy.Initialize("PostedBy")
        '
        'celldataRowTemplate2SalesID
        '
        Me.celldataRowTemplate2SalesID.Initialize("SalesID")
        '
        'celldataRowTemplate2TaxAppliedToLineItemID
        '
        Me.celldataRowTemplate2TaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
        '
        'celldataRowTemplate2TotalPaid
        '
        Me.celldataRowTemplate2TotalPaid.Initialize("TotalPaid")
        '
        'celldataRowTemplate2PaymentApplyDate
        '
        Me.celldataRowTemplate2PaymentApplyDate.Initialize("PaymentApplyDate")
        '
        'celldataRowTemplate2PaymentType
        '
        Me.celldataRowTemplate2PaymentType.Initialize("PaymentType")
        '
        'DsInvoiceLineItem1
        '
        Me.DsInvoiceLineItem1.DataSetName = "dsInvoiceLineItem"
        Me.DsInvoiceLineItem1.EnforceConstraints = False
        Me.DsInvoiceLineItem1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInvoiceLineItem1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ItemName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Username)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LineItemID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InvoiceNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Item)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ItemNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UnitPrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Quantity)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BasePrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FlatFee)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Amount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Taxable)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Options)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ChangedBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SoldBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TotalPaid)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ApplyDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ServicePeriod_StartPeriod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ServicePeriod_EndPeriod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommissionPercent)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommissionAmount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventSignUpID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BillingID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProjectID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PledgeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2eCommerceItemID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Posted)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DatePosted)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Batch_Creation)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Batch_Posting)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PostedBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SalesID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TaxAppliedToLineItemID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentApplyDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentType)
        '
        'cellColumnManagerRow2ItemName
        '
        Me.cellColumnManagerRow2ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow2Username
        '
        Me.cellColumnManagerRow2Username.Initialize("Username")
        '
        'cellColumnManagerRow2LineItemID
        '
        Me.cellColumnManagerRow2LineItemID.Initialize("LineItemID")
        '
        'cellColumnManagerRow2InvoiceNum
        '
        Me.cellColumnManagerRow2InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow2Item
        '
        Me.cellColumnManagerRow2Item.Initialize("Item")
        '
        'cellColumnManagerRow2ItemNum
        '
        Me.cellColumnManagerRow2ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow2UnitPrice
        '
        Me.cellColumnManagerRow2UnitPrice.Initialize("UnitPrice")
        '
        'cellColumnManagerRow2Quantity
        '
        Me.cellColumnManagerRow2Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow2BasePrice
        '
        Me.cellColumnManagerRow2BasePrice.Initialize("BasePrice")
        '
        'cellColumnManagerRow2FlatFee
        '
        Me.cellColumnManagerRow2FlatFee.Initialize("FlatFee")
        '
        'cellColumnManagerRow2Descr
        '
        Me.cellColumnManagerRow2Descr.Initialize("Descr")
        '
        'cellColumnManagerRow2Amount
        '
        Me.cellColumnManagerRow2Amount.Initialize("Amount")
        '
        'cellColumnManagerRow2Taxable
        '
        Me.cellColumnManagerRow2Taxable.Initialize("Taxable")
        '
        'cellColumnManagerRow2Options
        '
        Me.cellColumnManagerRow2Options.Initialize("Options")
        '
        'cellColumnManagerRow2DateCreated
        '
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow2DateChanged
        '
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow2ChangedBy
        '
        Me.cellColumnManagerRow2ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow2SoldBy
        '
        Me.cellColumnManagerRow2SoldBy.Initialize("SoldBy")
        '
        'cellColumnManagerRow2TotalPaid
        '
        Me.cellColumnManagerRow2TotalPaid.Initialize("TotalPaid")
        '
        'cellColumnManagerRow2ApplyDate
        '
        Me.cellColumnManagerRow2ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow2ServicePeriod_StartPeriod
        '
        Me.cellColumnManagerRow2ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellColumnManagerRow2ServicePeriod_EndPeriod
        '
        Me.cellColumnManagerRow2ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellColumnManagerRow2CommissionPercent
        '
        Me.cellColumnManagerRow2CommissionPercent.Initialize("CommissionPercent")
        '
        'cellColumnManagerRow2CommissionAmount
        '
        Me.cellColumnManagerRow2CommissionAmount.Initialize("CommissionAmount")
        '
        'cellColumnManagerRow2EventSignUpID
        '
        Me.cellColumnManagerRow2EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow2BillingID
        '
        Me.cellColumnManagerRow2BillingID.Initialize("BillingID")
        '
        'cellColumnManagerRow2ProjectID
        '
        Me.cellColumnManagerRow2ProjectID.Initialize("ProjectID")
        '
        'cellColumnManagerRow2PledgeID
        '
        Me.cellColumnManagerRow2PledgeID.Initialize("PledgeID")
        '
        'cellColumnManagerRow2eCommerceItemID
        '
        Me.cellColumnManagerRow2eCommerceItemID.Initialize("eCommerceItemID")
        '
        'cellColumnManagerRow2Posted
        '
        Me.cellColumnManagerRow2Posted.Initialize("Posted")
        '
        'cellColumnManagerRow2DatePosted
        '
        Me.cellColumnManagerRow2DatePosted.Initialize("DatePosted")
        '
        'cellColumnManagerRow2Batch_Creation
        '
        Me.cellColumnManagerRow2Batch_Creation.Initialize("Batch_Creation")
        '
        'cellColumnManagerRow2Batch_Posting
        '
        Me.cellColumnManagerRow2Batch_Posting.Initialize("Batch_Posting")
        '
        'cellColumnManagerRow2PostedBy
        '
        Me.cellColumnManagerRow2PostedBy.Initialize("PostedBy")
        '
        'cellColumnManagerRow2SalesID
        '
        Me.cellColumnManagerRow2SalesID.Initialize("SalesID")
        '
        'cellColumnManagerRow2TaxAppliedToLineItemID
        '
        Me.cellColumnManagerRow2TaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
        '
        'cellColumnManagerRow2PaymentApplyDate
        '
        Me.cellColumnManagerRow2PaymentApplyDate.Initialize("PaymentApplyDate")
        '
        'cellColumnManagerRow2PaymentType
        '
        Me.cellColumnManagerRow2PaymentType.Initialize("PaymentType")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 16)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "Invoices"
        '
        'daBillingSelector
        '
        Me.daBillingSelector.SelectCommand = Me.SqlCommand6
        Me.daBillingSelector.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Billing", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("BillingID", "BillingID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("AnchorMonth", "AnchorMonth"), New System.Data.Common.DataColumnMapping("AnchorDay", "AnchorDay"), New System.Data.Common.DataColumnMapping("StartingYear", "StartingYear"), New System.Data.Common.DataColumnMapping("RevenueItem", "RevenueItem"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("BillingCycle", "BillingCycle"), New System.Data.Common.DataColumnMapping("AmountPerCycle", "AmountPerCycle"), New System.Data.Common.DataColumnMapping("YearlyAmount", "YearlyAmount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("Attention", "Attention"), New System.Data.Common.DataColumnMapping("InvoiceSeparately", "InvoiceSeparately"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriodDay", "ServicePeriod_StartPeriodDay"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriodDay", "ServicePeriod_EndPeriodDay"), New System.Data.Common.DataColumnMapping("ApplyDateDay", "ApplyDateDay"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("BillingExpires", "BillingExpires"), New System.Data.Common.DataColumnMapping("BillingExpireDate", "BillingExpireDate"), New System.Data.Common.DataColumnMapping("Contract", "Contract"), New System.Data.Common.DataColumnMapping("FairShare", "FairShare")})})
        '
        'SqlCommand6
        '
        Me.SqlCommand6.CommandText = resources.GetString("SqlCommand6.CommandText")
        Me.SqlCommand6.Connection = Me.SqlConnection1
        '
        'ddPledgeLevel
        '
        Me.ddPledgeLevel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.PledgeLevel", True))
        Me.ddPledgeLevel.Location = New System.Drawing.Point(328, 152)
        Me.ddPledgeLevel.Name = "ddPledgeLevel"
        Me.ddPledgeLevel.Size = New System.Drawing.Size(424, 22)
        Me.ddPledgeLevel.TabIndex = 96
        '
        'daInvoiceLineItem
        '
        Me.daInvoiceLineItem.DeleteCommand = Me.SqlDeleteCommand2
        Me.daInvoiceLineItem.InsertCommand = Me.SqlInsertCommand2
        Me.daInvoiceLineItem.SelectCommand = Me.SqlCommand7
        Me.daInvoiceLineItem.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoiceLineItem", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("LineItemID", "LineItemID"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("Item", "Item"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriod", "ServicePeriod_StartPeriod"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriod", "ServicePeriod_EndPeriod"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("CommissionAmount", "CommissionAmount"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID")})})
        Me.daInvoiceLineItem.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_LineItemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineItemID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ApplyDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApplyDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BasePrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BasePrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommissionAmount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionPercent", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventSignUpID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventSignUpID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FlatFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatFee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_InvoiceNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Item", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Item", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Options", System.Data.SqlDbType.NVarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Options", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Quantity", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Quantity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ServicePeriod_EndPeriod", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServicePeriod_EndPeriod", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ServicePeriod_StartPeriod", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServicePeriod_StartPeriod", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SoldBy", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SoldBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Taxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Taxable", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UnitPrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@InvoiceNum", System.Data.SqlDbType.Int, 4, "InvoiceNum"), New System.Data.SqlClient.SqlParameter("@Item", System.Data.SqlDbType.NVarChar, 254, "Item"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Float, 8, "UnitPrice"), New System.Data.SqlClient.SqlParameter("@Quantity", System.Data.SqlDbType.Float, 8, "Quantity"), New System.Data.SqlClient.SqlParameter("@BasePrice", System.Data.SqlDbType.Float, 8, "BasePrice"), New System.Data.SqlClient.SqlParameter("@FlatFee", System.Data.SqlDbType.Float, 8, "FlatFee"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 500, "Descr"), New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Float, 8, "Amount"), New System.Data.SqlClient.SqlParameter("@Taxable", System.Data.SqlDbType.Bit, 1, "Taxable"), New System.Data.SqlClient.SqlParameter("@Options", System.Data.SqlDbType.NVarChar, 500, "Options"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 254, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), New System.Data.SqlClient.SqlParameter("@ApplyDate", System.Data.SqlDbType.DateTime, 8, "ApplyDate"), New System.Data.SqlClient.SqlParameter("@ServicePeriod_StartPeriod", System.Data.SqlDbType.DateTime, 8, "ServicePeriod_StartPeriod"), New System.Data.SqlClient.SqlParameter("@ServicePeriod_EndPeriod", System.Data.SqlDbType.DateTime, 8, "ServicePeriod_EndPeriod"), New System.Data.SqlClient.SqlParameter("@CommissionPercent", System.Data.SqlDbType.Float, 8, "CommissionPercent"), New System.Data.SqlClient.SqlParameter("@CommissionAmount", System.Data.SqlDbType.Float, 8, "CommissionAmount"), New System.Data.SqlClient.SqlParameter("@EventSignUpID", System.Data.SqlDbType.Int, 4, "EventSignUpID")})
        '
        'SqlCommand7
        '
        Me.SqlCommand7.CommandText = resources.GetString("SqlCommand7.CommandText")
        Me.SqlCommand7.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@InvoiceNum", System.Data.SqlDbType.Int, 4, "InvoiceNum"), New System.Data.SqlClient.SqlParameter("@Item", System.Data.SqlDbType.NVarChar, 254, "Item"), New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@UnitPrice", System.Data.SqlDbType.Float, 8, "UnitPrice"), New System.Data.SqlClient.SqlParameter("@Quantity", System.Data.SqlDbType.Float, 8, "Quantity"), New System.Data.SqlClient.SqlParameter("@BasePrice", System.Data.SqlDbType.Float, 8, "BasePrice"), New System.Data.SqlClient.SqlParameter("@FlatFee", System.Data.SqlDbType.Float, 8, "FlatFee"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 500, "Descr"), New System.Data.SqlClient.SqlParameter("@Amount", System.Data.SqlDbType.Float, 8, "Amount"), New System.Data.SqlClient.SqlParameter("@Taxable", System.Data.SqlDbType.Bit, 1, "Taxable"), New System.Data.SqlClient.SqlParameter("@Options", System.Data.SqlDbType.NVarChar, 500, "Options"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 254, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), New System.Data.SqlClient.SqlParameter("@ApplyDate", System.Data.SqlDbType.DateTime, 8, "ApplyDate"), New System.Data.SqlClient.SqlParameter("@ServicePeriod_StartPeriod", System.Data.SqlDbType.DateTime, 8, "ServicePeriod_StartPeriod"), New System.Data.SqlClient.SqlParameter("@ServicePeriod_EndPeriod", System.Data.SqlDbType.DateTime, 8, "ServicePeriod_EndPeriod"), New System.Data.SqlClient.SqlParameter("@CommissionPercent", System.Data.SqlDbType.Float, 8, "CommissionPercent"), New System.Data.SqlClient.SqlParameter("@CommissionAmount", System.Data.SqlDbType.Float, 8, "CommissionAmount"), New System.Data.SqlClient.SqlParameter("@EventSignUpID", System.Data.SqlDbType.Int, 4, "EventSignUpID"), New System.Data.SqlClient.SqlParameter("@Original_LineItemID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineItemID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Amount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Amount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ApplyDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ApplyDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BasePrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BasePrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommissionAmount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommissionPercent", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionPercent", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EventSignUpID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventSignUpID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FlatFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatFee", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_InvoiceNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Item", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Item", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Options", System.Data.SqlDbType.NVarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Options", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Quantity", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Quantity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ServicePeriod_EndPeriod", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServicePeriod_EndPeriod", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ServicePeriod_StartPeriod", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServicePeriod_StartPeriod", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SoldBy", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SoldBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Taxable", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Taxable", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UnitPrice", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@LineItemID", System.Data.SqlDbType.Int, 4, "LineItemID")})
        '
        'txtPledgeCampaignID
        '
        Me.txtPledgeCampaignID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPledgeCampaignID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsPledge1, "Pledge.PledgeCampaignID", True))
        Me.txtPledgeCampaignID.Location = New System.Drawing.Point(648, 112)
        Me.txtPledgeCampaignID.Name = "txtPledgeCampaignID"
        Me.txtPledgeCampaignID.ReadOnly = True
        Me.txtPledgeCampaignID.Size = New System.Drawing.Size(104, 15)
        Me.txtPledgeCampaignID.TabIndex = 97
        Me.txtPledgeCampaignID.Text = "0"
        Me.txtPledgeCampaignID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(488, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 16)
        Me.Label19.TabIndex = 98
        Me.Label19.Text = "Pledge Campaign ID"
        '
        'lblAmountPerCycle
        '
        Me.lblAmountPerCycle.AutoSize = True
        Me.lblAmountPerCycle.Location = New System.Drawing.Point(14, 233)
        Me.lblAmountPerCycle.Name = "lblAmountPerCycle"
        Me.lblAmountPerCycle.Size = New System.Drawing.Size(122, 14)
        Me.lblAmountPerCycle.TabIndex = 104
        Me.lblAmountPerCycle.Text = "Amount Per Cycle:"
        '
        'tbAmountPerCycle
        '
        Me.tbAmountPerCycle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbAmountPerCycle.CausesValidation = False
        Me.tbAmountPerCycle.Location = New System.Drawing.Point(168, 230)
        Me.tbAmountPerCycle.Name = "tbAmountPerCycle"
        Me.tbAmountPerCycle.Size = New System.Drawing.Size(142, 22)
        Me.tbAmountPerCycle.TabIndex = 107
        Me.tbAmountPerCycle.Text = "0"
        Me.tbAmountPerCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbAmountPerCycle.ReadOnly = True
        '
        'lblAmountPaid
        '
        Me.lblAmountPaid.AutoSize = True
        Me.lblAmountPaid.Location = New System.Drawing.Point(326, 233)
        Me.lblAmountPaid.Name = "lblAmountPaid"
        Me.lblAmountPaid.Size = New System.Drawing.Size(91, 14)
        Me.lblAmountPaid.TabIndex = 105
        Me.lblAmountPaid.Text = "Amount Paid:"
        '
        'lblAmountDue
        '
        Me.lblAmountDue.AutoSize = True
        Me.lblAmountDue.Location = New System.Drawing.Point(518, 233)
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Size = New System.Drawing.Size(89, 14)
        Me.lblAmountDue.TabIndex = 106
        Me.lblAmountDue.Text = "Amount Due:"
        '
        'tbAmountPaid
        '
        Me.tbAmountPaid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbAmountPaid.CausesValidation = False
        Me.tbAmountPaid.Location = New System.Drawing.Point(423, 230)
        Me.tbAmountPaid.Name = "tbAmountPaid"
        Me.tbAmountPaid.Size = New System.Drawing.Size(87, 22)
        Me.tbAmountPaid.TabIndex = 108
        Me.tbAmountPaid.Text = "0"
        Me.tbAmountPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbAmountPaid.ReadOnly = True
        '
        'tbAmountDue
        '
        Me.tbAmountDue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbAmountDue.CausesValidation = False
        Me.tbAmountDue.Location = New System.Drawing.Point(624, 230)
        Me.tbAmountDue.Name = "tbAmountDue"
        Me.tbAmountDue.Size = New System.Drawing.Size(125, 22)
        Me.tbAmountDue.TabIndex = 109
        Me.tbAmountDue.Text = "0"
        Me.tbAmountDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbAmountDue.ReadOnly = True
        '
        'frmPledgeMain
        '
        Me.ClientSize = New System.Drawing.Size(760, 542)
        Me.Controls.Add(Me.tbAmountDue)
        Me.Controls.Add(Me.tbAmountPaid)
        Me.Controls.Add(Me.lblAmountPerCycle)
        Me.Controls.Add(Me.tbAmountPerCycle)
        Me.Controls.Add(Me.lblAmountPaid)
        Me.Controls.Add(Me.lblAmountDue)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtPledgeCampaignID)
        Me.Controls.Add(Me.ddNavigator)
        Me.Controls.Add(Me.ddPledgeLevel)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ddBillingCycle)
        Me.Controls.Add(Me.txtProfileName)
        Me.Controls.Add(Me.txtPledgeID)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtPledgeYears)
        Me.Controls.Add(Me.txtPledgeTotal)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.cmdProfileLookUp)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.ddAssignedTo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPledgeMain"
        Me.Text = "Pledges Main"
        CType(Me.DsPledge1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgBillings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBillingSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsInvoiceLineItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
