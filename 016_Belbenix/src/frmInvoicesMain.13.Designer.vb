Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart3()
        Me.dgLineItems.Columns.Add(Me.colBatch_Creation2)
        Me.dgLineItems.Columns.Add(Me.colBatch_Posting2)
        Me.dgLineItems.Columns.Add(Me.colPostedBy)
        Me.dgLineItems.Columns.Add(Me.colSalesID)
        Me.dgLineItems.Columns.Add(Me.colTaxAppliedToLineItemID)
        Me.dgLineItems.ContextMenu = Me.mnuLineItems
        Me.dgLineItems.DataMember = "InvoiceLineItem"
        Me.dgLineItems.DataRowTemplate = Me.dataRowTemplate2
        Me.dgLineItems.DataSource = Me.DsInvoiceLineItem1
        Me.dgLineItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLineItems.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgLineItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgLineItems.Location = New System.Drawing.Point(0, 0)
        Me.dgLineItems.Name = "dgLineItems"
        Me.dgLineItems.ReadOnly = False
        Me.dgLineItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgLineItems.Size = New System.Drawing.Size(764, 183)
        Me.dgLineItems.TabIndex = 121
        '
        'colItemName
        '
        Me.colItemName.ReadOnly = True
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 1
        Me.colItemName.Width = 315
        Me.colItemName.Initialize("ItemName")
        '
        'colUsername
        '
        Me.colUsername.ReadOnly = True
        Me.colUsername.Title = "Sold By"
        Me.colUsername.VisibleIndex = 20
        Me.colUsername.Width = 222
        Me.colUsername.Initialize("Username")
        '
        'colLineItemID
        '
        Me.colLineItemID.ReadOnly = True
        Me.colLineItemID.Title = "Line Item ID"
        Me.colLineItemID.VisibleIndex = 7
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.Visible = False
        Me.colInvoiceNum.VisibleIndex = 14
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colItem
        '
        Me.colItem.Title = "Item"
        Me.colItem.Visible = False
        Me.colItem.VisibleIndex = 15
        Me.colItem.Initialize("Item")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Revenue Item Num"
        Me.colItemNum.VisibleIndex = 0
        Me.colItemNum.Width = 202
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FormatSpecifier = "c"
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 8
        Me.colUnitPrice.Width = 138
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 9
        Me.colQuantity.Width = 126
        Me.colQuantity.Initialize("Quantity")
        '
        'colBasePrice
        '
        Me.colBasePrice.FormatSpecifier = "c"
        Me.colBasePrice.Title = "Base Price"
        Me.colBasePrice.VisibleIndex = 10
        Me.colBasePrice.Width = 138
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.FormatSpecifier = "c"
        Me.colFlatFee.Title = "Flat Fee"
        Me.colFlatFee.VisibleIndex = 11
        Me.colFlatFee.Width = 153
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 346
        Me.colDescr.Initialize("Descr")
        '
        'colAmount1
        '
        Me.colAmount1.FormatSpecifier = "c"
        Me.colAmount1.Title = "Amount"
        Me.colAmount1.VisibleIndex = 3
        Me.colAmount1.Initialize("Amount")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 12
        Me.colTaxable.Initialize("Taxable")
        '
        'colOptions
        '
        Me.colOptions.Title = "Options"
        Me.colOptions.VisibleIndex = 13
        Me.colOptions.Width = 321
        Me.colOptions.Initialize("Options")
        '
        'colDateCreated1
        '
        Me.colDateCreated1.Title = "DateCreated"
        Me.colDateCreated1.Visible = False
        Me.colDateCreated1.VisibleIndex = 16
        Me.colDateCreated1.Initialize("DateCreated")
        '
        'colDateChanged1
        '
        Me.colDateChanged1.Title = "DateChanged"
        Me.colDateChanged1.Visible = False
        Me.colDateChanged1.VisibleIndex = 17
        Me.colDateChanged1.Initialize("DateChanged")
        '
        'colChangedBy1
        '
        Me.colChangedBy1.Title = "ChangedBy"
        Me.colChangedBy1.Visible = False
        Me.colChangedBy1.VisibleIndex = 18
        Me.colChangedBy1.Width = 168
        Me.colChangedBy1.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.BackColor = System.Drawing.SystemColors.Info
        Me.colSoldBy.Title = "Sold By User Num"
        Me.colSoldBy.Visible = True
        Me.colSoldBy.VisibleIndex = 19
        Me.colSoldBy.Width = 171
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colApplyDate1
        '
        Me.colApplyDate1.FormatSpecifier = "d"
        Me.colApplyDate1.Title = "Apply Date"
        Me.colApplyDate1.VisibleIndex = 2
        Me.colApplyDate1.Initialize("ApplyDate")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 5
        Me.colServicePeriod_StartPeriod.Width = 199
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 6
        Me.colServicePeriod_EndPeriod.Width = 199
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.Title = "Commission Percent"
        Me.colCommissionPercent.VisibleIndex = 21
        Me.colCommissionPercent.Width = 178
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.FormatSpecifier = "c"
        Me.colCommissionAmount.Title = "Commission Amount"
        Me.colCommissionAmount.VisibleIndex = 22
        Me.colCommissionAmount.Width = 206
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.ReadOnly = True
        Me.colEventSignUpID.Title = "Event SignUp ID"
        Me.colEventSignUpID.VisibleIndex = 23
        Me.colEventSignUpID.Width = 149
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colBillingID
        '
        Me.colBillingID.ReadOnly = True
        Me.colBillingID.Title = "Billing ID"
        Me.colBillingID.VisibleIndex = 24
        Me.colBillingID.Width = 146
        Me.colBillingID.Initialize("BillingID")
        '
        'colProjectID
        '
        Me.colProjectID.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.VisibleIndex = 26
        Me.colProjectID.Width = 448
        Me.colProjectID.Initialize("ProjectID")
        '
        'colPledgeID
        '
        Me.colPledgeID.ReadOnly = True
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.VisibleIndex = 25
        Me.colPledgeID.Initialize("PledgeID")
        '
        'coleCommerceItemID
        '
        Me.coleCommerceItemID.ReadOnly = True
        Me.coleCommerceItemID.Title = "eCommerce Item ID"
        Me.coleCommerceItemID.VisibleIndex = 27
        Me.coleCommerceItemID.Width = 151
        Me.coleCommerceItemID.Initialize("eCommerceItemID")
        '
        'colPosted2
        '
        Me.colPosted2.ReadOnly = True
        Me.colPosted2.Title = "Posted"
        Me.colPosted2.VisibleIndex = 28
        Me.colPosted2.Initialize("Posted")
        '
        'colDatePosted2
        '
        Me.colDatePosted2.ReadOnly = True
        Me.colDatePosted2.Title = "DatePosted"
        Me.colDatePosted2.VisibleIndex = 29
        Me.colDatePosted2.Initialize("DatePosted")
        '
        'colBatch_Creation2
        '
        Me.colBatch_Creation2.ReadOnly = True
        Me.colBatch_Creation2.Title = "Batch_Creation"
        Me.colBatch_Creation2.VisibleIndex = 30
        Me.colBatch_Creation2.Width = 145
        Me.colBatch_Creation2.Initialize("Batch_Creation")
        '
        'colBatch_Posting2
        '
        Me.colBatch_Posting2.ReadOnly = True
        Me.colBatch_Posting2.Title = "Batch_Posting"
        Me.colBatch_Posting2.VisibleIndex = 31
        Me.colBatch_Posting2.Width = 128
        Me.colBatch_Posting2.Initialize("Batch_Posting")
        '
        'colPostedBy
        '
        Me.colPostedBy.ReadOnly = True
        Me.colPostedBy.Title = "PostedBy"
        Me.colPostedBy.VisibleIndex = 32
        Me.colPostedBy.Width = 127
        Me.colPostedBy.Initialize("PostedBy")
        '
        'colSalesID
        '
        Me.colSalesID.Title = "Sales ID"
        Me.colSalesID.VisibleIndex = 33
        Me.colSalesID.Width = 324
        Me.colSalesID.Initialize("SalesID")
        '
        'colTaxAppliedToLineItemID
        '
        Me.colTaxAppliedToLineItemID.Title = "TaxAppliedToLineItemID"
        Me.colTaxAppliedToLineItemID.VisibleIndex = 34
        Me.colTaxAppliedToLineItemID.Width = 151
        Me.colTaxAppliedToLineItemID.Initialize("TaxAppliedToLineItemID")
        '
        'mnuLineItems
        '
        Me.mnuLineItems.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLINewLineItem, Me.mnuLIDeleteLineItem, Me.mnuLINewLineItemAdjustment, Me.MenuItem2, Me.MenuItem4, Me.mnuLISaveChanges})
        '
        'mnuLINewLineItem
        '
        Me.mnuLINewLineItem.Index = 0
        Me.mnuLINewLineItem.Text = "New Line Item"
        '
        'mnuLIDeleteLineItem
        '
        Me.mnuLIDeleteLineItem.Index = 1
        Me.mnuLIDeleteLineItem.Text = "Delete Line Item"
        '
        'mnuLINewLineItemAdjustment
        '
        Me.mnuLINewLineItemAdjustment.Index = 2
        Me.mnuLINewLineItemAdjustment.Text = "New Line Item Adjustment"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Add Tax To Selected Eligible Taxable Line Item"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'mnuLISaveChanges
        '
        Me.mnuLISaveChanges.Index = 5
        Me.mnuLISaveChanges.Text = "Save Changes"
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
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgPayments)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(764, 184)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Invoice Payments"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgPayments
        '
        Me.dgPayments.Columns.Add(Me.colPaymentTypeDisplay)
        Me.dgPayments.Columns.Add(Me.colPaymentID)
        Me.dgPayments.Columns.Add(Me.colPaymentHeaderID)
        Me.dgPayments.Columns.Add(Me.colInvoiceNumber)
        Me.dgPayments.Columns.Add(Me.colInvoiceLineItemID)
        Me.dgPayments.Columns.Add(Me.colAppliedFromUnappliedPaymentID)
        Me.dgPayments.Columns.Add(Me.colProfileID)
        Me.dgPayments.Columns.Add(Me.colPaymentDate)
        Me.dgPayments.Columns.Add(Me.colApplyDate)
        Me.dgPayments.Columns.Add(Me.colPaymentTypeID)
        Me.dgPayments.Columns.Add(Me.colPaymentType)
        Me.dgPayments.Columns.Add(Me.colAmount)
        Me.dgPayments.Columns.Add(Me.colRefno)
        Me.dgPayments.Columns.Add(Me.colCheckNum)
        Me.dgPayments.Columns.Add(Me.colNotes)
        Me.dgPayments.Columns.Add(Me.colDateCreated)
        Me.dgPayments.Columns.Add(Me.colDateChanged)
        Me.dgPayments.Columns.Add(Me.colChangedBy)
        Me.dgPayments.Columns.Add(Me.colPosted)
        Me.dgPayments.Columns.Add(Me.colDatePosted)
        Me.dgPayments.Columns.Add(Me.colBatch_Creation)
        Me.dgPayments.Columns.Add(Me.colBatch_Posting)
        Me.dgPayments.Columns.Add(Me.colPaymentSource)
        Me.dgPayments.Columns.Add(Me.colCC_CreditCardNum)
        Me.dgPayments.Columns.Add(Me.colCC_ValidThrough)
        Me.dgPayments.Columns.Add(Me.colCC_NameOnCard)
        Me.dgPayments.Columns.Add(Me.colCC_BillingAddress1)
        Me.dgPayments.Columns.Add(Me.colCC_BillingAddress2)
        Me.dgPayments.Columns.Add(Me.colCC_BillingCity)
        Me.dgPayments.Columns.Add(Me.colCC_BillingState)
        Me.dgPayments.Columns.Add(Me.colCC_BillingZip)
        Me.dgPayments.Columns.Add(Me.colCC_BillingZipExt)
        Me.dgPayments.Columns.Add(Me.colCC_PIN)
        Me.dgPayments.Columns.Add(Me.colCC_PhoneNum)
        Me.dgPayments.ContextMenu = Me.mnuPayments
        Me.dgPayments.DataMember = "InvoicePayments"
        Me.dgPayments.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPayments.DataSource = Me.DsInvoicePayments1
        Me.dgPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPayments.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPayments.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPayments.Location = New System.Drawing.Point(0, 0)
        Me.dgPayments.Name = "dgPayments"
        Me.dgPayments.ReadOnly = False
        Me.dgPayments.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgPayments.Size = New System.Drawing.Size(764, 184)
        Me.dgPayments.TabIndex = 122
        '
        'colPaymentTypeDisplay
        '
        Me.colPaymentTypeDisplay.ReadOnly = True
        Me.colPaymentTypeDisplay.Title = "Payment Type"
        Me.colPaymentTypeDisplay.VisibleIndex = 1
        Me.colPaymentTypeDisplay.Width = 303
        Me.colPaymentTypeDisplay.Initialize("PaymentTypeDisplay")
        '
        'colPaymentID
        '
        Me.colPaymentID.ReadOnly = True
        Me.colPaymentID.Title = "Payment ID"
        Me.colPaymentID.VisibleIndex = 8
        Me.colPaymentID.Initialize("PaymentID")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.ReadOnly = True
        Me.colPaymentHeaderID.Title = "Payment Header ID"
        Me.colPaymentHeaderID.VisibleIndex = 9
        Me.colPaymentHeaderID.Width = 196
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colInvoiceNumber
        '
        Me.colInvoiceNumber.ReadOnly = True
        Me.colInvoiceNumber.Title = "Invoice Number"
        Me.colInvoiceNumber.VisibleIndex = 10
        Me.colInvoiceNumber.Width = 153
        Me.colInvoiceNumber.Initialize("InvoiceNumber")
        '
        'colInvoiceLineItemID
        '
        Me.colInvoiceLineItemID.ReadOnly = True
        Me.colInvoiceLineItemID.Title = "Invoice Line Item ID"
        Me.colInvoiceLineItemID.VisibleIndex = 11
        Me.colInvoiceLineItemID.Width = 151
        Me.colInvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'colAppliedFromUnappliedPaymentID
        '
        Me.colAppliedFromUnappliedPaymentID.ReadOnly = True
        Me.colAppliedFromUnappliedPaymentID.Title = "Applied From Unapplied Payment ID"
        Me.colAppliedFromUnappliedPaymentID.VisibleIndex = 12
        Me.colAppliedFromUnappliedPaymentID.Width = 234
        Me.colAppliedFromUnappliedPaymentID.Initialize("AppliedFromUnappliedPaymentID")
        '
        'colProfileID
        '
        Me.colProfileID.ReadOnly = True
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 13
        Me.colProfileID.Initialize("ProfileID")
        '
        'colPaymentDate
        '
        Me.colPaymentDate.FormatSpecifier = "d"
        Me.colPaymentDate.Title = "Payment Date"
        Me.colPaymentDate.VisibleIndex = 4
        Me.colPaymentDate.Initialize("PaymentDate")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 5
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colPaymentTypeID
        '
        Me.colPaymentTypeID.Title = "Payment Type ID"
        Me.colPaymentTypeID.VisibleIndex = 0
        Me.colPaymentTypeID.Width = 119
        Me.colPaymentTypeID.Initialize("PaymentTypeID")
        '
        'colPaymentType
        '
        Me.colPaymentType.Title = "PaymentType"
        Me.colPaymentType.Visible = False
        Me.colPaymentType.VisibleIndex = 14
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Right
        Me.colAmount.ReadOnly = False
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 3
        Me.colAmount.Width = 114
        Me.colAmount.Initialize("Amount")
        '
        'colRefno
        '
        Me.colRefno.Title = "Refno"
        Me.colRefno.VisibleIndex = 15
        Me.colRefno.Width = 141
        Me.colRefno.Initialize("Refno")
        '
        'colCheckNum
        '
        Me.colCheckNum.Title = "Check Num"
        Me.colCheckNum.VisibleIndex = 2
        Me.colCheckNum.Initialize("CheckNum")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 7
        Me.colNotes.Width = 285
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 16
        Me.colDateCreated.Width = 148
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.ReadOnly = True
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 17
        Me.colDateChanged.Width = 155
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.ReadOnly = True
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 18
        Me.colChangedBy.Width = 125
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colPosted
        '
        Me.colPosted.ReadOnly = True
        Me.colPosted.Title = "Posted"
        Me.colPosted.VisibleIndex = 19
        Me.colPosted.Initialize("Posted")
        '
        'colDatePosted
        '
        Me.colDatePosted.ReadOnly = True
        Me.colDatePosted.Title = "Date Posted"
        Me.colDatePosted.VisibleIndex = 20
        Me.colDatePosted.Initialize("DatePosted")
        '
        'colBatch_Creation
        '
        Me.colBatch_Creation.ReadOnly = True
        Me.colBatch_Creation.Title = "Batch Creation"
        Me.colBatch_Creation.VisibleIndex = 21
        Me.colBatch_Creation.Width = 140
        Me.colBatch_Creation.Initialize("Batch_Creation")
        '
        'colBatch_Posting
        '
        Me.colBatch_Posting.ReadOnly = True
        Me.colBatch_Posting.Title = "Batch Posting"
        Me.colBatch_Posting.VisibleIndex = 22
        Me.colBatch_Posting.Width = 124
        Me.colBatch_Posting.Initialize("Batch_Posting")
        '
        'colPaymentSource
        '
        Me.colPaymentSource.Title = "Payment Source"
        Me.colPaymentSource.VisibleIndex = 6
        Me.colPaymentSource.Width = 159
        Me.colPaymentSource.Initialize("PaymentSource")
        '
        'colCC_CreditCardNum
        '
        Me.colCC_CreditCardNum.ReadOnly = True
        Me.colCC_CreditCardNum.Title = "CC_CreditCardNum"
        Me.colCC_CreditCardNum.VisibleIndex = 23
        Me.colCC_CreditCardNum.Width = 157
        Me.colCC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'colCC_ValidThrough
        '
        Me.colCC_ValidThrough.ReadOnly = True
        Me.colCC_ValidThrough.Title = "CC_ValidThrough"
        Me.colCC_ValidThrough.VisibleIndex = 24
        Me.colCC_ValidThrough.Width = 177
        Me.colCC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'colCC_NameOnCard
        '
        Me.colCC_NameOnCard.ReadOnly = True
        Me.colCC_NameOnCard.Title = "CC_NameOnCard"
        Me.colCC_NameOnCard.VisibleIndex = 25
        Me.colCC_NameOnCard.Width = 157
        Me.colCC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'colCC_BillingAddress1
        '
        Me.colCC_BillingAddress1.ReadOnly = True
        Me.colCC_BillingAddress1.Title = "CC_BillingAddress1"
        Me.colCC_BillingAddress1.VisibleIndex = 26
        Me.colCC_BillingAddress1.Width = 160
        Me.colCC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'colCC_BillingAddress2
        '
        Me.colCC_BillingAddress2.ReadOnly = True
        Me.colCC_BillingAddress2.Title = "CC_BillingAddress2"
        Me.colCC_BillingAddress2.VisibleIndex = 27
        Me.colCC_BillingAddress2.Width = 199
        Me.colCC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'colCC_BillingCity
        '
        Me.colCC_BillingCity.ReadOnly = True
        Me.colCC_BillingCity.Title = "CC_BillingCity"
        Me.colCC_BillingCity.VisibleIndex = 28
        Me.colCC_BillingCity.Width = 192
        Me.colCC_BillingCity.Initialize("CC_BillingCity")
        '
        'colCC_BillingState
        '
        Me.colCC_BillingState.ReadOnly = True
        Me.colCC_BillingState.Title = "CC_BillingState"
        Me.colCC_BillingState.VisibleIndex = 29
        Me.colCC_BillingState.Width = 169
        Me.colCC_BillingState.Initialize("CC_BillingState")
        '
        'colCC_BillingZip
        '
        Me.colCC_BillingZip.ReadOnly = True
        Me.colCC_BillingZip.Title = "CC_BillingZip"
        Me.colCC_BillingZip.VisibleIndex = 30
        Me.colCC_BillingZip.Width = 151
        Me.colCC_BillingZip.Initialize("CC_BillingZip")
        '
        'colCC_BillingZipExt
        '
        Me.colCC_BillingZipExt.ReadOnly = True
        Me.colCC_BillingZipExt.Title = "CC_BillingZipExt"
        Me.colCC_BillingZipExt.VisibleIndex = 31
        Me.colCC_BillingZipExt.Width = 147
        Me.colCC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'colCC_PIN
        '
        Me.colCC_PIN.ReadOnly = True
        Me.colCC_PIN.Title = "CC_PIN"
        Me.colCC_PIN.VisibleIndex = 32
        Me.colCC_PIN.Width = 135
        Me.colCC_PIN.Initialize("CC_PIN")
        '
        'colCC_PhoneNum
        '
        Me.colCC_PhoneNum.ReadOnly = True
        Me.colCC_PhoneNum.Title = "CC_PhoneNum"
        Me.colCC_PhoneNum.VisibleIndex = 33
        Me.colCC_PhoneNum.Width = 142
        Me.colCC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'mnuPayments
        '
        Me.mnuPayments.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIPNewPayment, Me.mnuIPDeletePayment, Me.mnuIPNewPaymentAdjustment, Me.MenuItem5, Me.mnuIPSaveChanges, Me.MenuItem1, Me.mnuIPViewReciept})
        '
        'mnuIPNewPayment
        '
        Me.mnuIPNewPayment.Index = 0
        Me.mnuIPNewPayment.Text = "New Payment"
        '
        'mnuIPDeletePayment
        '
        Me.mnuIPDeletePayment.Index = 1
        Me.mnuIPDeletePayment.Text = "Delete Payment"
        '
        'mnuIPNewPaymentAdjustment
        '
        Me.mnuIPNewPaymentAdjustment.Index = 2
        Me.mnuIPNewPaymentAdjustment.Text = "New Payment Adjustment"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuIPSaveChanges
        '
        Me.mnuIPSaveChanges.Index = 4
        Me.mnuIPSaveChanges.Text = "Save Changes"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'mnuIPViewReciept
        '
        Me.mnuIPViewReciept.Index = 6
        Me.mnuIPViewReciept.Text = "View Receipt"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypeDisplay)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNumber)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceLineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AppliedFromUnappliedPaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Refno)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CheckNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Posted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DatePosted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Creation)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Batch_Posting)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentSource)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_CreditCardNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_ValidThrough)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_NameOnCard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PIN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PhoneNum)
        '
        'celldataRowTemplate1PaymentTypeDisplay
        '
        Me.celldataRowTemplate1PaymentTypeDisplay.Initialize("PaymentTypeDisplay")
        '
        'celldataRowTemplate1PaymentID
        '
        Me.celldataRowTemplate1PaymentID.Initialize("PaymentID")
        '
        'celldataRowTemplate1PaymentHeaderID
        '
        Me.celldataRowTemplate1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'celldataRowTemplate1InvoiceNumber
        '
        Me.celldataRowTemplate1InvoiceNumber.Initialize("InvoiceNumber")
        '
        'celldataRowTemplate1InvoiceLineItemID
        '
        Me.celldataRowTemplate1InvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'celldataRowTemplate1AppliedFromUnappliedPaymentID
        '
        Me.celldataRowTemplate1AppliedFromUnappliedPaymentID.Initialize("AppliedFromUnappliedPaymentID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1PaymentDate
        '
        Me.celldataRowTemplate1PaymentDate.Initialize("PaymentDate")
        '
        'celldataRowTemplate1ApplyDate
        '
        Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
        '
        'celldataRowTemplate1PaymentTypeID
        '
        Me.celldataRowTemplate1PaymentTypeID.Initialize("PaymentTypeID")
        '
        'celldataRowTemplate1PaymentType
        '
        Me.celldataRowTemplate1PaymentType.Initialize("PaymentType")
        '
        'celldataRowTemplate1Amount
        '
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1Refno
        '
        Me.celldataRowTemplate1Refno.Initialize("Refno")
        '
        'celldataRowTemplate1CheckNum
        '
        Me.celldataRowTemplate1CheckNum.Initialize("CheckNum")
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
        'celldataRowTemplate1PaymentSource
        '
        Me.celldataRowTemplate1PaymentSource.Initialize("PaymentSource")
        '
        'celldataRowTemplate1CC_CreditCardNum
        '
        Me.celldataRowTemplate1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'celldataRowTemplate1CC_ValidThrough
        '
        Me.celldataRowTemplate1CC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'celldataRowTemplate1CC_NameOnCard
        '
        Me.celldataRowTemplate1CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'celldataRowTemplate1CC_BillingAddress1
        '
        Me.celldataRowTemplate1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'celldataRowTemplate1CC_BillingAddress2
        '
        Me.celldataRowTemplate1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'celldataRowTemplate1CC_BillingCity
        '
        Me.celldataRowTemplate1CC_BillingCity.Initialize("CC_BillingCity")
        '
        'celldataRowTemplate1CC_BillingState
        '
        Me.celldataRowTemplate1CC_BillingState.Initialize("CC_BillingState")
        '
        'celldataRowTemplate1CC_BillingZip
        '
        Me.celldataRowTemplate1CC_BillingZip.Initialize("CC_BillingZip")
        '
        'celldataRowTemplate1CC_BillingZipExt
        '
        Me.celldataRowTemplate1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'celldataRowTemplate1CC_PIN
        '
        Me.celldataRowTemplate1CC_PIN.Initialize("CC_PIN")
        '
        'celldataRowTemplate1CC_PhoneNum
        '
        Me.celldataRowTemplate1CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'DsInvoicePayments1
        '
        Me.DsInvoicePayments1.DataSetName = "dsInvoicePayments"
        Me.DsInvoicePayments1.EnforceConstraints = False
        Me.DsInvoicePayments1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsInvoicePayments1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypeDisplay)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNumber)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AppliedFromUnappliedPaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Refno)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CheckNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Posted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DatePosted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Creation)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Batch_Posting)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentSource)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_CreditCardNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_ValidThrough)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_NameOnCard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PIN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PhoneNum)
        '
        'cellColumnManagerRow1PaymentTypeDisplay
        '
        Me.cellColumnManagerRow1PaymentTypeDisplay.Initialize("PaymentTypeDisplay")
        '
        'cellColumnManagerRow1PaymentID
        '
        Me.cellColumnManagerRow1PaymentID.Initialize("PaymentID")
        '
        'cellColumnManagerRow1PaymentHeaderID
        '
        Me.cellColumnManagerRow1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'cellColumnManagerRow1InvoiceNumber
        '
        Me.cellColumnManagerRow1InvoiceNumber.Initialize("InvoiceNumber")
        '
        'cellColumnManagerRow1InvoiceLineItemID
        '
        Me.cellColumnManagerRow1InvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'cellColumnManagerRow1AppliedFromUnappliedPaymentID
        '
        Me.cellColumnManagerRow1AppliedFromUnappliedPaymentID.Initialize("AppliedFromUnappliedPaymentID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1PaymentDate
        '
        Me.cellColumnManagerRow1PaymentDate.Initialize("PaymentDate")
        '
        'cellColumnManagerRow1ApplyDate
        '
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow1PaymentTypeID
        '
        Me.cellColumnManagerRow1PaymentTypeID.Initialize("PaymentTypeID")
        '
        'cellColumnManagerRow1PaymentType
        '
        Me.cellColumnManagerRow1PaymentType.Initialize("PaymentType")
        '
        'cellColumnManagerRow1Amount
        '
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        '
        'cellColumnManagerRow1Refno
        '
        Me.cellColumnManagerRow1Refno.Initialize("Refno")
        '
        'cellColumnManagerRow1CheckNum
        '
        Me.cellColumnManagerRow1CheckNum.Initialize("CheckNum")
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
        Me.cellColumnManagerRow1Batch_Posting.ReadOnly = True
        Me.cellColumnManagerRow1Batch_Posting.Initialize("Batch_Posting")
        '
        'cellColumnManagerRow1PaymentSource
        '
        Me.cellColumnManagerRow1PaymentSource.Initialize("PaymentSource")
        '
        'cellColumnManagerRow1CC_CreditCardNum
        '
        Me.cellColumnManagerRow1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'cellColumnManagerRow1CC_ValidThrough
        '
        Me.cellColumnManagerRow1CC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'cellColumnManagerRow1CC_NameOnCard
        '
        Me.cellColumnManagerRow1CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'cellColumnManagerRow1CC_BillingAddress1
        '
        Me.cellColumnManagerRow1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'cellColumnManagerRow1CC_BillingAddress2
        '
        Me.cellColumnManagerRow1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'cellColumnManagerRow1CC_BillingCity
        '
        Me.cellColumnManagerRow1CC_BillingCity.Initialize("CC_BillingCity")
        '
        'cellColumnManagerRow1CC_BillingState
        '
        Me.cellColumnManagerRow1CC_BillingState.Initialize("CC_BillingState")
        '
        'cellColumnManagerRow1CC_BillingZip
        '
        Me.cellColumnManagerRow1CC_BillingZip.Initialize("CC_BillingZip")
        '
        'cellColumnManagerRow1CC_BillingZipExt
        '
        Me.cellColumnManagerRow1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'cellColumnManagerRow1CC_PIN
        '
        Me.cellColumnManagerRow1CC_PIN.Initialize("CC_PIN")
        '
        'cellColumnManagerRow1CC_PhoneNum
        '
        Me.cellColumnManagerRow1CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgAdjustments)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(764, 184)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Adjustments"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgAdjustments
        '
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentTypeDisplay)
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentID)
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentAmount)
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentDate)
        Me.dgAdjustments.Columns.Add(Me.colApplyDate2)
        Me.dgAdjustments.Columns.Add(Me.colDescr1)
        Me.dgAdjustments.Columns.Add(Me.colProfileID1)
        Me.dgAdjustments.Columns.Add(Me.colReferenceNum)
        Me.dgAdjustments.Columns.Add(Me.colInvoiceNum1)
        Me.dgAdjustments.Columns.Add(Me.colInvoiceLineItemID1)
        Me.dgAdjustments.Columns.Add(Me.colPaymentID1)
        Me.dgAdjustments.Columns.Add(Me.colUnappliedPaymentID)
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentTypeID)
        Me.dgAdjustments.Columns.Add(Me.colAdjustmentType)
        Me.dgAdjustments.Columns.Add(Me.colDateCreated2)
        Me.dgAdjustments.Columns.Add(Me.colDateChanged2)
        Me.dgAdjustments.Columns.Add(Me.colChangedBy2)
        Me.dgAdjustments.Columns.Add(Me.colGLAccount)
        Me.dgAdjustments.Columns.Add(Me.colPosted1)
        Me.dgAdjustments.Columns.Add(Me.colDatePosted1)
        Me.dgAdjustments.Columns.Add(Me.colBatch_Creation1)
        Me.dgAdjustments.Columns.Add(Me.colBatch_Posting1)
        Me.dgAdjustments.ContextMenu = Me.mnuAdjustments
        Me.dgAdjustments.DataMember = "Adjustments"
        Me.dgAdjustments.DataRowTemplate = Me.dataRowTemplate3
        Me.dgAdjustments.DataSource = Me.DsAdjustments1
        Me.dgAdjustments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAdjustments.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgAdjustments.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgAdjustments.Location = New System.Drawing.Point(0, 0)
        Me.dgAdjustments.Name = "dgAdjustments"
        Me.dgAdjustments.ReadOnly = True
        Me.dgAdjustments.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAdjustments.Size = New System.Drawing.Size(764, 184)
        Me.dgAdjustments.TabIndex = 122
        '
        'colAdjustmentTypeDisplay
        '
        Me.colAdjustmentTypeDisplay.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAdjustmentTypeDisplay.Title = "Adjustment Type Display"
        Me.colAdjustmentTypeDisplay.VisibleIndex = 1
        Me.colAdjustmentTypeDisplay.Width = 339
        Me.colAdjustmentTypeDisplay.Initialize("AdjustmentTypeDisplay")
        '
        'colAdjustmentID
        '
        Me.colAdjustmentID.BackColor = System.Drawing.SystemColors.Window
    End Sub

End Class
