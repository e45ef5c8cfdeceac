<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmeComTransactions
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgTransactions = New Xceed.Grid.GridControl()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colCategory = New Xceed.Grid.DataBoundColumn()
        Me.colItemType = New Xceed.Grid.DataBoundColumn()
        Me.colInventoryQuantity = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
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
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.coleCommerceItemID = New Xceed.Grid.DataBoundColumn()
        Me.colLimitedInventory = New Xceed.Grid.DataBoundColumn()
        Me.colItemSent = New Xceed.Grid.DataBoundColumn()
        Me.colItemSentDate = New Xceed.Grid.DataBoundColumn()
        Me.colItemSentBy = New Xceed.Grid.DataBoundColumn()
        Me.colBillToName = New Xceed.Grid.DataBoundColumn()
        Me.colBillToAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colBillToAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colBillToCity = New Xceed.Grid.DataBoundColumn()
        Me.colBillToState = New Xceed.Grid.DataBoundColumn()
        Me.colBillToZip = New Xceed.Grid.DataBoundColumn()
        Me.colBillToZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colShipToName = New Xceed.Grid.DataBoundColumn()
        Me.colShipToAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colShipToAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colShipToCity = New Xceed.Grid.DataBoundColumn()
        Me.colShipToState = New Xceed.Grid.DataBoundColumn()
        Me.colShipToZip = New Xceed.Grid.DataBoundColumn()
        Me.colShipToZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colTrackingNumber = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Category = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InventoryQuantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell()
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
        Me.celldataRowTemplate1PledgeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1eCommerceItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LimitedInventory = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemSent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemSentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemSentBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillToZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShipToZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TrackingNumber = New Xceed.Grid.DataCell()
        Me.DseCommerceTransactions1 = New Belbenix.dseCommerceTransactions()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Category = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InventoryQuantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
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
        Me.cellColumnManagerRow1PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1eCommerceItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LimitedInventory = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemSent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemSentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemSentBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillToZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShipToZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TrackingNumber = New Xceed.Grid.ColumnManagerCell()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddItems = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ddStatus = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DseCommerceTransactions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgTransactions
        '
        Me.dgTransactions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgTransactions.Columns.Add(Me.colTitle)
        Me.dgTransactions.Columns.Add(Me.colCategory)
        Me.dgTransactions.Columns.Add(Me.colItemType)
        Me.dgTransactions.Columns.Add(Me.colInventoryQuantity)
        Me.dgTransactions.Columns.Add(Me.colRevenueItem)
        Me.dgTransactions.Columns.Add(Me.colLineItemID)
        Me.dgTransactions.Columns.Add(Me.colInvoiceNum)
        Me.dgTransactions.Columns.Add(Me.colItem)
        Me.dgTransactions.Columns.Add(Me.colItemNum)
        Me.dgTransactions.Columns.Add(Me.colUnitPrice)
        Me.dgTransactions.Columns.Add(Me.colQuantity)
        Me.dgTransactions.Columns.Add(Me.colBasePrice)
        Me.dgTransactions.Columns.Add(Me.colFlatFee)
        Me.dgTransactions.Columns.Add(Me.colDescr)
        Me.dgTransactions.Columns.Add(Me.colAmount)
        Me.dgTransactions.Columns.Add(Me.colTaxable)
        Me.dgTransactions.Columns.Add(Me.colOptions)
        Me.dgTransactions.Columns.Add(Me.colDateCreated)
        Me.dgTransactions.Columns.Add(Me.colDateChanged)
        Me.dgTransactions.Columns.Add(Me.colChangedBy)
        Me.dgTransactions.Columns.Add(Me.colSoldBy)
        Me.dgTransactions.Columns.Add(Me.colApplyDate)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgTransactions.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgTransactions.Columns.Add(Me.colCommissionPercent)
        Me.dgTransactions.Columns.Add(Me.colCommissionAmount)
        Me.dgTransactions.Columns.Add(Me.colEventSignUpID)
        Me.dgTransactions.Columns.Add(Me.colBillingID)
        Me.dgTransactions.Columns.Add(Me.colPledgeID)
        Me.dgTransactions.Columns.Add(Me.colProjectID)
        Me.dgTransactions.Columns.Add(Me.coleCommerceItemID)
        Me.dgTransactions.Columns.Add(Me.colLimitedInventory)
        Me.dgTransactions.Columns.Add(Me.colItemSent)
        Me.dgTransactions.Columns.Add(Me.colItemSentDate)
        Me.dgTransactions.Columns.Add(Me.colItemSentBy)
        Me.dgTransactions.Columns.Add(Me.colBillToName)
        Me.dgTransactions.Columns.Add(Me.colBillToAddress1)
        Me.dgTransactions.Columns.Add(Me.colBillToAddress2)
        Me.dgTransactions.Columns.Add(Me.colBillToCity)
        Me.dgTransactions.Columns.Add(Me.colBillToState)
        Me.dgTransactions.Columns.Add(Me.colBillToZip)
        Me.dgTransactions.Columns.Add(Me.colBillToZipExt)
        Me.dgTransactions.Columns.Add(Me.colShipToName)
        Me.dgTransactions.Columns.Add(Me.colShipToAddress1)
        Me.dgTransactions.Columns.Add(Me.colShipToAddress2)
        Me.dgTransactions.Columns.Add(Me.colShipToCity)
        Me.dgTransactions.Columns.Add(Me.colShipToState)
        Me.dgTransactions.Columns.Add(Me.colShipToZip)
        Me.dgTransactions.Columns.Add(Me.colShipToZipExt)
        Me.dgTransactions.Columns.Add(Me.colTrackingNumber)
        Me.dgTransactions.DataMember = "InvoiceLineItem"
        Me.dgTransactions.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTransactions.DataSource = Me.DseCommerceTransactions1
        Me.dgTransactions.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTransactions.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTransactions.Location = New System.Drawing.Point(12, 78)
        Me.dgTransactions.Name = "dgTransactions"
        Me.dgTransactions.ReadOnly = True
        Me.dgTransactions.Size = New System.Drawing.Size(809, 543)
        Me.dgTransactions.TabIndex = 0
        '
        'colTitle
        '
        Me.colTitle.Title = "Item Title"
        Me.colTitle.VisibleIndex = 2
        Me.colTitle.Width = 235
        Me.colTitle.Initialize("Title")
        '
        'colCategory
        '
        Me.colCategory.Title = "Category"
        Me.colCategory.VisibleIndex = 3
        Me.colCategory.Width = 147
        Me.colCategory.Initialize("Category")
        '
        'colItemType
        '
        Me.colItemType.Title = "Item Type"
        Me.colItemType.VisibleIndex = 9
        Me.colItemType.Width = 153
        Me.colItemType.Initialize("ItemType")
        '
        'colInventoryQuantity
        '
        Me.colInventoryQuantity.Title = "Inventory Quantity"
        Me.colInventoryQuantity.VisibleIndex = 34
        Me.colInventoryQuantity.Width = 139
        Me.colInventoryQuantity.Initialize("InventoryQuantity")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "Revenue Item"
        Me.colRevenueItem.VisibleIndex = 8
        Me.colRevenueItem.Width = 275
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colLineItemID
        '
        Me.colLineItemID.Title = "LineItemID"
        Me.colLineItemID.VisibleIndex = 10
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "Invoice Number"
        Me.colInvoiceNum.VisibleIndex = 7
        Me.colInvoiceNum.Width = 119
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colItem
        '
        Me.colItem.Title = "Item"
        Me.colItem.Visible = False
        Me.colItem.VisibleIndex = 11
        Me.colItem.Width = 195
        Me.colItem.Initialize("Item")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Revenue Item Num"
        Me.colItemNum.VisibleIndex = 12
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 13
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 14
        Me.colQuantity.Initialize("Quantity")
        '
        'colBasePrice
        '
        Me.colBasePrice.Title = "BasePrice"
        Me.colBasePrice.Visible = False
        Me.colBasePrice.VisibleIndex = 15
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.Title = "FlatFee"
        Me.colFlatFee.Visible = False
        Me.colFlatFee.VisibleIndex = 16
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.Title = "Line Item Description"
        Me.colDescr.VisibleIndex = 0
        Me.colDescr.Width = 392
        Me.colDescr.Initialize("Descr")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 1
        Me.colAmount.Width = 137
        Me.colAmount.Initialize("Amount")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.Visible = False
        Me.colTaxable.VisibleIndex = 17
        Me.colTaxable.Initialize("Taxable")
        '
        'colOptions
        '
        Me.colOptions.Title = "Options"
        Me.colOptions.Visible = False
        Me.colOptions.VisibleIndex = 18
        Me.colOptions.Width = 261
        Me.colOptions.Initialize("Options")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 19
        Me.colDateCreated.Width = 141
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 20
        Me.colDateChanged.Width = 139
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 21
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 22
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 23
        Me.colApplyDate.Width = 133
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 24
        Me.colServicePeriod_StartPeriod.Width = 185
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 25
        Me.colServicePeriod_EndPeriod.Width = 234
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.Title = "CommissionPercent"
        Me.colCommissionPercent.Visible = False
        Me.colCommissionPercent.VisibleIndex = 26
        Me.colCommissionPercent.Width = 149
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.Title = "CommissionAmount"
        Me.colCommissionAmount.Visible = False
        Me.colCommissionAmount.VisibleIndex = 27
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.Visible = False
        Me.colEventSignUpID.VisibleIndex = 28
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colBillingID
        '
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.Visible = False
        Me.colBillingID.VisibleIndex = 29
        Me.colBillingID.Initialize("BillingID")
        '
        'colPledgeID
        '
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.Visible = False
        Me.colPledgeID.VisibleIndex = 30
        Me.colPledgeID.Initialize("PledgeID")
        '
        'colProjectID
        '
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.Visible = False
        Me.colProjectID.VisibleIndex = 31
        Me.colProjectID.Initialize("ProjectID")
        '
        'coleCommerceItemID
        '
        Me.coleCommerceItemID.Title = "eCommerce Item ID"
        Me.coleCommerceItemID.VisibleIndex = 32
        Me.coleCommerceItemID.Width = 161
        Me.coleCommerceItemID.Initialize("eCommerceItemID")
        '
        'colLimitedInventory
        '
        Me.colLimitedInventory.Title = "Limited Inventory"
        Me.colLimitedInventory.VisibleIndex = 33
        Me.colLimitedInventory.Width = 139
        Me.colLimitedInventory.Initialize("LimitedInventory")
        '
        'colItemSent
        '
        Me.colItemSent.Title = "Item Sent"
        Me.colItemSent.VisibleIndex = 4
        Me.colItemSent.Initialize("ItemSent")
        '
        'colItemSentDate
        '
        Me.colItemSentDate.FormatSpecifier = "d"
        Me.colItemSentDate.Title = "Item Sent Date"
        Me.colItemSentDate.VisibleIndex = 5
        Me.colItemSentDate.Width = 135
        Me.colItemSentDate.Initialize("ItemSentDate")
        '
        'colItemSentBy
        '
        Me.colItemSentBy.Title = "Item Sent By"
        Me.colItemSentBy.VisibleIndex = 6
        Me.colItemSentBy.Width = 184
        Me.colItemSentBy.Initialize("ItemSentBy")
        '
        'colBillToName
        '
        Me.colBillToName.Title = "Bill To Name"
        Me.colBillToName.VisibleIndex = 35
        Me.colBillToName.Width = 303
        Me.colBillToName.Initialize("BillToName")
        '
        'colBillToAddress1
        '
        Me.colBillToAddress1.Title = "Bill To Address1"
        Me.colBillToAddress1.VisibleIndex = 36
        Me.colBillToAddress1.Width = 294
        Me.colBillToAddress1.Initialize("BillToAddress1")
        '
        'colBillToAddress2
        '
        Me.colBillToAddress2.Title = "Bill To Address2"
        Me.colBillToAddress2.VisibleIndex = 37
        Me.colBillToAddress2.Width = 333
        Me.colBillToAddress2.Initialize("BillToAddress2")
        '
        'colBillToCity
        '
        Me.colBillToCity.Title = "Bill To City"
        Me.colBillToCity.VisibleIndex = 38
        Me.colBillToCity.Width = 193
        Me.colBillToCity.Initialize("BillToCity")
        '
        'colBillToState
        '
        Me.colBillToState.Title = "Bill To State"
        Me.colBillToState.VisibleIndex = 39
        Me.colBillToState.Width = 107
        Me.colBillToState.Initialize("BillToState")
        '
        'colBillToZip
        '
        Me.colBillToZip.Title = "Bill To Zip"
        Me.colBillToZip.VisibleIndex = 40
        Me.colBillToZip.Initialize("BillToZip")
        '
        'colBillToZipExt
        '
        Me.colBillToZipExt.Title = "Bill To Zip Ext"
        Me.colBillToZipExt.VisibleIndex = 41
        Me.colBillToZipExt.Initialize("BillToZipExt")
        '
        'colShipToName
        '
        Me.colShipToName.Title = "Ship To Name"
        Me.colShipToName.VisibleIndex = 42
        Me.colShipToName.Width = 274
        Me.colShipToName.Initialize("ShipToName")
        '
        'colShipToAddress1
        '
        Me.colShipToAddress1.Title = "Ship To Address1"
        Me.colShipToAddress1.VisibleIndex = 43
        Me.colShipToAddress1.Width = 285
        Me.colShipToAddress1.Initialize("ShipToAddress1")
        '
        'colShipToAddress2
        '
        Me.colShipToAddress2.Title = "Ship To Address2"
        Me.colShipToAddress2.VisibleIndex = 44
        Me.colShipToAddress2.Width = 278
        Me.colShipToAddress2.Initialize("ShipToAddress2")
        '
        'colShipToCity
        '
        Me.colShipToCity.Title = "Ship To City"
        Me.colShipToCity.VisibleIndex = 45
        Me.colShipToCity.Width = 168
        Me.colShipToCity.Initialize("ShipToCity")
        '
        'colShipToState
        '
        Me.colShipToState.Title = "Ship To State"
        Me.colShipToState.VisibleIndex = 46
        Me.colShipToState.Width = 185
        Me.colShipToState.Initialize("ShipToState")
        '
        'colShipToZip
        '
        Me.colShipToZip.Title = "Ship To Zip"
        Me.colShipToZip.VisibleIndex = 47
        Me.colShipToZip.Initialize("ShipToZip")
        '
        'colShipToZipExt
        '
        Me.colShipToZipExt.Title = "Ship To Zip Ext"
        Me.colShipToZipExt.VisibleIndex = 48
        Me.colShipToZipExt.Width = 144
        Me.colShipToZipExt.Initialize("ShipToZipExt")
        '
        'colTrackingNumber
        '
        Me.colTrackingNumber.Title = "Tracking Number"
        Me.colTrackingNumber.VisibleIndex = 49
        Me.colTrackingNumber.Width = 188
        Me.colTrackingNumber.Initialize("TrackingNumber")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Category)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InventoryQuantity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItem)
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
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1eCommerceItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LimitedInventory)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemSent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemSentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemSentBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillToZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShipToZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TrackingNumber)
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1Category
        '
        Me.celldataRowTemplate1Category.Initialize("Category")
        '
        'celldataRowTemplate1ItemType
        '
        Me.celldataRowTemplate1ItemType.Initialize("ItemType")
        '
        'celldataRowTemplate1InventoryQuantity
        '
        Me.celldataRowTemplate1InventoryQuantity.Initialize("InventoryQuantity")
        '
        'celldataRowTemplate1RevenueItem
        '
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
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
        'celldataRowTemplate1PledgeID
        '
        Me.celldataRowTemplate1PledgeID.Initialize("PledgeID")
        '
        'celldataRowTemplate1ProjectID
        '
        Me.celldataRowTemplate1ProjectID.Initialize("ProjectID")
        '
        'celldataRowTemplate1eCommerceItemID
        '
        Me.celldataRowTemplate1eCommerceItemID.Initialize("eCommerceItemID")
        '
        'celldataRowTemplate1LimitedInventory
        '
        Me.celldataRowTemplate1LimitedInventory.Initialize("LimitedInventory")
        '
        'celldataRowTemplate1ItemSent
        '
        Me.celldataRowTemplate1ItemSent.Initialize("ItemSent")
        '
        'celldataRowTemplate1ItemSentDate
        '
        Me.celldataRowTemplate1ItemSentDate.Initialize("ItemSentDate")
        '
        'celldataRowTemplate1ItemSentBy
        '
        Me.celldataRowTemplate1ItemSentBy.Initialize("ItemSentBy")
        '
        'celldataRowTemplate1BillToName
        '
        Me.celldataRowTemplate1BillToName.Initialize("BillToName")
        '
        'celldataRowTemplate1BillToAddress1
        '
        Me.celldataRowTemplate1BillToAddress1.Initialize("BillToAddress1")
        '
        'celldataRowTemplate1BillToAddress2
        '
        Me.celldataRowTemplate1BillToAddress2.Initialize("BillToAddress2")
        '
        'celldataRowTemplate1BillToCity
        '
        Me.celldataRowTemplate1BillToCity.Initialize("BillToCity")
        '
        'celldataRowTemplate1BillToState
        '
        Me.celldataRowTemplate1BillToState.Initialize("BillToState")
        '
        'celldataRowTemplate1BillToZip
        '
        Me.celldataRowTemplate1BillToZip.Initialize("BillToZip")
        '
        'celldataRowTemplate1BillToZipExt
        '
        Me.celldataRowTemplate1BillToZipExt.Initialize("BillToZipExt")
        '
        'celldataRowTemplate1ShipToName
        '
        Me.celldataRowTemplate1ShipToName.Initialize("ShipToName")
        '
        'celldataRowTemplate1ShipToAddress1
        '
        Me.celldataRowTemplate1ShipToAddress1.Initialize("ShipToAddress1")
        '
        'celldataRowTemplate1ShipToAddress2
        '
        Me.celldataRowTemplate1ShipToAddress2.Initialize("ShipToAddress2")
        '
        'celldataRowTemplate1ShipToCity
        '
        Me.celldataRowTemplate1ShipToCity.Initialize("ShipToCity")
        '
        'celldataRowTemplate1ShipToState
        '
        Me.celldataRowTemplate1ShipToState.Initialize("ShipToState")
        '
        'celldataRowTemplate1ShipToZip
        '
        Me.celldataRowTemplate1ShipToZip.Initialize("ShipToZip")
        '
        'celldataRowTemplate1ShipToZipExt
        '
        Me.celldataRowTemplate1ShipToZipExt.Initialize("ShipToZipExt")
        '
        'celldataRowTemplate1TrackingNumber
        '
        Me.celldataRowTemplate1TrackingNumber.Initialize("TrackingNumber")
        '
        'DseCommerceTransactions1
        '
        Me.DseCommerceTransactions1.DataSetName = "dseCommerceTransactions"
        Me.DseCommerceTransactions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Category)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InventoryQuantity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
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
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1eCommerceItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LimitedInventory)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemSent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemSentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemSentBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillToZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShipToZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TrackingNumber)
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1Category
        '
        Me.cellColumnManagerRow1Category.Initialize("Category")
        '
        'cellColumnManagerRow1ItemType
        '
        Me.cellColumnManagerRow1ItemType.Initialize("ItemType")
        '
        'cellColumnManagerRow1InventoryQuantity
        '
        Me.cellColumnManagerRow1InventoryQuantity.Initialize("InventoryQuantity")
        '
        'cellColumnManagerRow1RevenueItem
        '
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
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
        'cellColumnManagerRow1PledgeID
        '
        Me.cellColumnManagerRow1PledgeID.Initialize("PledgeID")
        '
        'cellColumnManagerRow1ProjectID
        '
        Me.cellColumnManagerRow1ProjectID.Initialize("ProjectID")
        '
        'cellColumnManagerRow1eCommerceItemID
        '
        Me.cellColumnManagerRow1eCommerceItemID.Initialize("eCommerceItemID")
        '
        'cellColumnManagerRow1LimitedInventory
        '
        Me.cellColumnManagerRow1LimitedInventory.Initialize("LimitedInventory")
        '
        'cellColumnManagerRow1ItemSent
        '
        Me.cellColumnManagerRow1ItemSent.Initialize("ItemSent")
        '
        'cellColumnManagerRow1ItemSentDate
        '
        Me.cellColumnManagerRow1ItemSentDate.Initialize("ItemSentDate")
        '
        'cellColumnManagerRow1ItemSentBy
        '
        Me.cellColumnManagerRow1ItemSentBy.Initialize("ItemSentBy")
        '
        'cellColumnManagerRow1BillToName
        '
        Me.cellColumnManagerRow1BillToName.Initialize("BillToName")
        '
        'cellColumnManagerRow1BillToAddress1
        '
        Me.cellColumnManagerRow1BillToAddress1.Initialize("BillToAddress1")
        '
        'cellColumnManagerRow1BillToAddress2
        '
        Me.cellColumnManagerRow1BillToAddress2.Initialize("BillToAddress2")
        '
        'cellColumnManagerRow1BillToCity
        '
        Me.cellColumnManagerRow1BillToCity.Initialize("BillToCity")
        '
        'cellColumnManagerRow1BillToState
        '
        Me.cellColumnManagerRow1BillToState.Initialize("BillToState")
        '
        'cellColumnManagerRow1BillToZip
        '
        Me.cellColumnManagerRow1BillToZip.Initialize("BillToZip")
        '
        'cellColumnManagerRow1BillToZipExt
        '
        Me.cellColumnManagerRow1BillToZipExt.Initialize("BillToZipExt")
        '
        'cellColumnManagerRow1ShipToName
        '
        Me.cellColumnManagerRow1ShipToName.Initialize("ShipToName")
        '
        'cellColumnManagerRow1ShipToAddress1
        '
        Me.cellColumnManagerRow1ShipToAddress1.Initialize("ShipToAddress1")
        '
        'cellColumnManagerRow1ShipToAddress2
        '
        Me.cellColumnManagerRow1ShipToAddress2.Initialize("ShipToAddress2")
        '
        'cellColumnManagerRow1ShipToCity
        '
        Me.cellColumnManagerRow1ShipToCity.Initialize("ShipToCity")
        '
        'cellColumnManagerRow1ShipToState
        '
        Me.cellColumnManagerRow1ShipToState.Initialize("ShipToState")
        '
        'cellColumnManagerRow1ShipToZip
        '
        Me.cellColumnManagerRow1ShipToZip.Initialize("ShipToZip")
        '
        'cellColumnManagerRow1ShipToZipExt
        '
        Me.cellColumnManagerRow1ShipToZipExt.Initialize("ShipToZipExt")
        '
        'cellColumnManagerRow1TrackingNumber
        '
        Me.cellColumnManagerRow1TrackingNumber.Initialize("TrackingNumber")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(15, 50)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(121, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(170, 50)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(121, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(167, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "End Date"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(756, 50)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(65, 23)
        Me.cmdRefresh.TabIndex = 5
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "To"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "eCommerce Transactions"
        '
        'ddItems
        '
        Me.ddItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddItems.FormattingEnabled = True
        Me.ddItems.Location = New System.Drawing.Point(297, 50)
        Me.ddItems.Name = "ddItems"
        Me.ddItems.Size = New System.Drawing.Size(297, 22)
        Me.ddItems.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(294, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "eCommerce Item"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Selected Invoices"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Flag Selected Invoices (Items) As Sent"
        '
        'ddStatus
        '
        Me.ddStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddStatus.FormattingEnabled = True
        Me.ddStatus.Items.AddRange(New Object() {"Any Status", "Status Not Sent", "Status Sent"})
        Me.ddStatus.Location = New System.Drawing.Point(600, 50)
        Me.ddStatus.Name = "ddStatus"
        Me.ddStatus.Size = New System.Drawing.Size(150, 22)
        Me.ddStatus.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(597, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 14)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Status"
        '
        'frmeComTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 633)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ddStatus)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddItems)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgTransactions)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmeComTransactions"
        Me.Text = "eCommerce Transactions"
        CType(Me.dgTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DseCommerceTransactions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgTransactions As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents celldataRowTemplate1Category As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InventoryQuantity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LineItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Item As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Quantity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BasePrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FlatFee As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Taxable As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Options As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SoldBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_StartPeriod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_EndPeriod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CommissionPercent As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CommissionAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventSignUpID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PledgeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProjectID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1eCommerceItemID As Xceed.Grid.DataCell
    Friend WithEvents DseCommerceTransactions1 As Belbenix.dseCommerceTransactions
    Friend WithEvents cellColumnManagerRow1Category As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InventoryQuantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Item As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Quantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FlatFee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Taxable As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Options As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SoldBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ServicePeriod_StartPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ServicePeriod_EndPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CommissionPercent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CommissionAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PledgeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1eCommerceItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCategory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInventoryQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRevenueItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOptions As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_StartPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_EndPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionPercent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Friend WithEvents coleCommerceItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddItems As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents colLimitedInventory As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1LimitedInventory As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1LimitedInventory As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colItemSent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemSentDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemSentBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillToZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShipToZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ItemSent As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemSentDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemSentBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToAddress1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToAddress2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToCity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToState As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToZip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillToZipExt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToAddress1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToAddress2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToCity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToState As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToZip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShipToZipExt As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ItemSent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemSentDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemSentBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillToZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShipToZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ddStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colTrackingNumber As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1TrackingNumber As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1TrackingNumber As Xceed.Grid.ColumnManagerCell
End Class
