<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEComBrowser
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEComBrowser))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Inactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CategoryID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SortOrder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Price = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InfoURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IconURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ImageURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ImageLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SmallImageURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SmallImageLink = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SalesTax = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RestrictForMembersOnly = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RestrictForAffiliations = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplateShowAsTeaserIfRestricted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TeaserMessage = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RestrictedMessage = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingUnits = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Category = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShippingType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InventoryQuantity = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Inactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CategoryID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SortOrder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Price = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InfoURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IconURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ImageURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ImageLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SmallImageURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SmallImageLink = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SalesTax = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RestrictForMembersOnly = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RestrictForAffiliations = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRowShowAsTeaserIfRestricted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TeaserMessage = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RestrictedMessage = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingUnits = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Category = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShippingType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InventoryQuantity = New Xceed.Grid.ColumnManagerCell()
        Me.dgCodes = New Xceed.Grid.GridControl()
        Me.colItemID = New Xceed.Grid.DataBoundColumn()
        Me.colInactive = New Xceed.Grid.DataBoundColumn()
        Me.colItemTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colCategoryID = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colSortOrder = New Xceed.Grid.DataBoundColumn()
        Me.colPrice = New Xceed.Grid.DataBoundColumn()
        Me.colInfoURL = New Xceed.Grid.DataBoundColumn()
        Me.colIconURL = New Xceed.Grid.DataBoundColumn()
        Me.colImageURL = New Xceed.Grid.DataBoundColumn()
        Me.colImageLink = New Xceed.Grid.DataBoundColumn()
        Me.colSmallImageURL = New Xceed.Grid.DataBoundColumn()
        Me.colSmallImageLink = New Xceed.Grid.DataBoundColumn()
        Me.colSalesTax = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colRestrictForMembersOnly = New Xceed.Grid.DataBoundColumn()
        Me.colRestrictForAffiliations = New Xceed.Grid.DataBoundColumn()
        Me.colExpires = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.coShowAsTeaserIfRestricted = New Xceed.Grid.DataBoundColumn()
        Me.colTeaserMessage = New Xceed.Grid.DataBoundColumn()
        Me.colRestrictedMessage = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colShippingUnits = New Xceed.Grid.DataBoundColumn()
        Me.colShippingAmount = New Xceed.Grid.DataBoundColumn()
        Me.colShippingTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colCategory = New Xceed.Grid.DataBoundColumn()
        Me.colItemType = New Xceed.Grid.DataBoundColumn()
        Me.colShippingType = New Xceed.Grid.DataBoundColumn()
        Me.colInventoryQuantity = New Xceed.Grid.DataBoundColumn()
        Me.DsECom_Items_Display1 = New Belbenix.dsECom_Items_Display()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.daECommerceItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsECom_Items_Display1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 14)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "eCommerce Items"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Inactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CategoryID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SortOrder)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Price)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InfoURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IconURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ImageURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ImageLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SmallImageURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SmallImageLink)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SalesTax)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RestrictForMembersOnly)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RestrictForAffiliations)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplateShowAsTeaserIfRestricted)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TeaserMessage)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RestrictedMessage)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingUnits)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingTypeID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Category)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShippingType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InventoryQuantity)
        '
        'celldataRowTemplate1ItemID
        '
        Me.celldataRowTemplate1ItemID.Initialize("ItemID")
        '
        'celldataRowTemplate1Inactive
        '
        Me.celldataRowTemplate1Inactive.Initialize("Inactive")
        '
        'celldataRowTemplate1ItemTypeID
        '
        Me.celldataRowTemplate1ItemTypeID.Initialize("ItemTypeID")
        '
        'celldataRowTemplate1CategoryID
        '
        Me.celldataRowTemplate1CategoryID.Initialize("CategoryID")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1SortOrder
        '
        Me.celldataRowTemplate1SortOrder.Initialize("SortOrder")
        '
        'celldataRowTemplate1Price
        '
        Me.celldataRowTemplate1Price.Initialize("Price")
        '
        'celldataRowTemplate1InfoURL
        '
        Me.celldataRowTemplate1InfoURL.Initialize("InfoURL")
        '
        'celldataRowTemplate1IconURL
        '
        Me.celldataRowTemplate1IconURL.Initialize("IconURL")
        '
        'celldataRowTemplate1ImageURL
        '
        Me.celldataRowTemplate1ImageURL.Initialize("ImageURL")
        '
        'celldataRowTemplate1ImageLink
        '
        Me.celldataRowTemplate1ImageLink.Initialize("ImageLink")
        '
        'celldataRowTemplate1SmallImageURL
        '
        Me.celldataRowTemplate1SmallImageURL.Initialize("SmallImageURL")
        '
        'celldataRowTemplate1SmallImageLink
        '
        Me.celldataRowTemplate1SmallImageLink.Initialize("SmallImageLink")
        '
        'celldataRowTemplate1SalesTax
        '
        Me.celldataRowTemplate1SalesTax.Initialize("SalesTax")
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
        'celldataRowTemplate1RestrictForMembersOnly
        '
        Me.celldataRowTemplate1RestrictForMembersOnly.Initialize("RestrictForMembersOnly")
        '
        'celldataRowTemplate1RestrictForAffiliations
        '
        Me.celldataRowTemplate1RestrictForAffiliations.Initialize("RestrictForAffiliations")
        '
        'celldataRowTemplate1Expires
        '
        Me.celldataRowTemplate1Expires.Initialize("Expires")
        '
        'celldataRowTemplate1StartDate
        '
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        '
        'celldataRowTemplate1EndDate
        '
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        '
        'celldataRowTemplateShowAsTeaserIfRestricted
        '
        Me.celldataRowTemplateShowAsTeaserIfRestricted.Initialize("ShowAsTeaserIfRestricted")
        '
        'celldataRowTemplate1TeaserMessage
        '
        Me.celldataRowTemplate1TeaserMessage.Initialize("TeaserMessage")
        '
        'celldataRowTemplate1RestrictedMessage
        '
        Me.celldataRowTemplate1RestrictedMessage.Initialize("RestrictedMessage")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1ShippingUnits
        '
        Me.celldataRowTemplate1ShippingUnits.Initialize("ShippingUnits")
        '
        'celldataRowTemplate1ShippingAmount
        '
        Me.celldataRowTemplate1ShippingAmount.Initialize("ShippingAmount")
        '
        'celldataRowTemplate1ShippingTypeID
        '
        Me.celldataRowTemplate1ShippingTypeID.Initialize("ShippingTypeID")
        '
        'celldataRowTemplate1ItemName
        '
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate1Category
        '
        Me.celldataRowTemplate1Category.Initialize("Category")
        '
        'celldataRowTemplate1ItemType
        '
        Me.celldataRowTemplate1ItemType.Initialize("ItemType")
        '
        'celldataRowTemplate1ShippingType
        '
        Me.celldataRowTemplate1ShippingType.Initialize("ShippingType")
        '
        'celldataRowTemplate1InventoryQuantity
        '
        Me.celldataRowTemplate1InventoryQuantity.Initialize("InventoryQuantity")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Inactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CategoryID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SortOrder)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Price)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InfoURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IconURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ImageURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ImageLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SmallImageURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SmallImageLink)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SalesTax)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RestrictForMembersOnly)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RestrictForAffiliations)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRowShowAsTeaserIfRestricted)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TeaserMessage)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RestrictedMessage)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingUnits)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingTypeID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Category)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShippingType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InventoryQuantity)
        '
        'cellColumnManagerRow1ItemID
        '
        Me.cellColumnManagerRow1ItemID.Initialize("ItemID")
        '
        'cellColumnManagerRow1Inactive
        '
        Me.cellColumnManagerRow1Inactive.Initialize("Inactive")
        '
        'cellColumnManagerRow1ItemTypeID
        '
        Me.cellColumnManagerRow1ItemTypeID.Initialize("ItemTypeID")
        '
        'cellColumnManagerRow1CategoryID
        '
        Me.cellColumnManagerRow1CategoryID.Initialize("CategoryID")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1SortOrder
        '
        Me.cellColumnManagerRow1SortOrder.Initialize("SortOrder")
        '
        'cellColumnManagerRow1Price
        '
        Me.cellColumnManagerRow1Price.Initialize("Price")
        '
        'cellColumnManagerRow1InfoURL
        '
        Me.cellColumnManagerRow1InfoURL.Initialize("InfoURL")
        '
        'cellColumnManagerRow1IconURL
        '
        Me.cellColumnManagerRow1IconURL.Initialize("IconURL")
        '
        'cellColumnManagerRow1ImageURL
        '
        Me.cellColumnManagerRow1ImageURL.Initialize("ImageURL")
        '
        'cellColumnManagerRow1ImageLink
        '
        Me.cellColumnManagerRow1ImageLink.Initialize("ImageLink")
        '
        'cellColumnManagerRow1SmallImageURL
        '
        Me.cellColumnManagerRow1SmallImageURL.Initialize("SmallImageURL")
        '
        'cellColumnManagerRow1SmallImageLink
        '
        Me.cellColumnManagerRow1SmallImageLink.Initialize("SmallImageLink")
        '
        'cellColumnManagerRow1SalesTax
        '
        Me.cellColumnManagerRow1SalesTax.Initialize("SalesTax")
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
        'cellColumnManagerRow1RestrictForMembersOnly
        '
        Me.cellColumnManagerRow1RestrictForMembersOnly.Initialize("RestrictForMembersOnly")
        '
        'cellColumnManagerRow1RestrictForAffiliations
        '
        Me.cellColumnManagerRow1RestrictForAffiliations.Initialize("RestrictForAffiliations")
        '
        'cellColumnManagerRow1Expires
        '
        Me.cellColumnManagerRow1Expires.Initialize("Expires")
        '
        'cellColumnManagerRow1StartDate
        '
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        '
        'cellColumnManagerRow1EndDate
        '
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        '
        'cellColumnManagerRowShowAsTeaserIfRestricted
        '
        Me.cellColumnManagerRowShowAsTeaserIfRestricted.Initialize("ShowAsTeaserIfRestricted")
        '
        'cellColumnManagerRow1TeaserMessage
        '
        Me.cellColumnManagerRow1TeaserMessage.Initialize("TeaserMessage")
        '
        'cellColumnManagerRow1RestrictedMessage
        '
        Me.cellColumnManagerRow1RestrictedMessage.Initialize("RestrictedMessage")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1ShippingUnits
        '
        Me.cellColumnManagerRow1ShippingUnits.Initialize("ShippingUnits")
        '
        'cellColumnManagerRow1ShippingAmount
        '
        Me.cellColumnManagerRow1ShippingAmount.Initialize("ShippingAmount")
        '
        'cellColumnManagerRow1ShippingTypeID
        '
        Me.cellColumnManagerRow1ShippingTypeID.Initialize("ShippingTypeID")
        '
        'cellColumnManagerRow1ItemName
        '
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow1Category
        '
        Me.cellColumnManagerRow1Category.Initialize("Category")
        '
        'cellColumnManagerRow1ItemType
        '
        Me.cellColumnManagerRow1ItemType.Initialize("ItemType")
        '
        'cellColumnManagerRow1ShippingType
        '
        Me.cellColumnManagerRow1ShippingType.Initialize("ShippingType")
        '
        'cellColumnManagerRow1InventoryQuantity
        '
        Me.cellColumnManagerRow1InventoryQuantity.Initialize("InventoryQuantity")
        '
        'dgCodes
        '
        Me.dgCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCodes.Columns.Add(Me.colItemID)
        Me.dgCodes.Columns.Add(Me.colInactive)
        Me.dgCodes.Columns.Add(Me.colItemTypeID)
        Me.dgCodes.Columns.Add(Me.colCategoryID)
        Me.dgCodes.Columns.Add(Me.colTitle)
        Me.dgCodes.Columns.Add(Me.colDescr)
        Me.dgCodes.Columns.Add(Me.colSortOrder)
        Me.dgCodes.Columns.Add(Me.colPrice)
        Me.dgCodes.Columns.Add(Me.colInfoURL)
        Me.dgCodes.Columns.Add(Me.colIconURL)
        Me.dgCodes.Columns.Add(Me.colImageURL)
        Me.dgCodes.Columns.Add(Me.colImageLink)
        Me.dgCodes.Columns.Add(Me.colSmallImageURL)
        Me.dgCodes.Columns.Add(Me.colSmallImageLink)
        Me.dgCodes.Columns.Add(Me.colSalesTax)
        Me.dgCodes.Columns.Add(Me.colDateCreated)
        Me.dgCodes.Columns.Add(Me.colDateChanged)
        Me.dgCodes.Columns.Add(Me.colChangedBy)
        Me.dgCodes.Columns.Add(Me.colRestrictForMembersOnly)
        Me.dgCodes.Columns.Add(Me.colRestrictForAffiliations)
        Me.dgCodes.Columns.Add(Me.colExpires)
        Me.dgCodes.Columns.Add(Me.colStartDate)
        Me.dgCodes.Columns.Add(Me.colEndDate)
        Me.dgCodes.Columns.Add(Me.coShowAsTeaserIfRestricted)
        Me.dgCodes.Columns.Add(Me.colTeaserMessage)
        Me.dgCodes.Columns.Add(Me.colRestrictedMessage)
        Me.dgCodes.Columns.Add(Me.colItemNum)
        Me.dgCodes.Columns.Add(Me.colShippingUnits)
        Me.dgCodes.Columns.Add(Me.colShippingAmount)
        Me.dgCodes.Columns.Add(Me.colShippingTypeID)
        Me.dgCodes.Columns.Add(Me.colItemName)
        Me.dgCodes.Columns.Add(Me.colCategory)
        Me.dgCodes.Columns.Add(Me.colItemType)
        Me.dgCodes.Columns.Add(Me.colShippingType)
        Me.dgCodes.Columns.Add(Me.colInventoryQuantity)
        Me.dgCodes.DataMember = "eCom_Items"
        Me.dgCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCodes.DataSource = Me.DsECom_Items_Display1
        Me.dgCodes.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCodes.Location = New System.Drawing.Point(12, 50)
        Me.dgCodes.Name = "dgCodes"
        Me.dgCodes.ReadOnly = True
        Me.dgCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCodes.Size = New System.Drawing.Size(768, 504)
        Me.dgCodes.TabIndex = 0
        '
        'colItemID
        '
        Me.colItemID.Title = "ItemID"
        Me.colItemID.VisibleIndex = 5
        Me.colItemID.Initialize("ItemID")
        '
        'colInactive
        '
        Me.colInactive.Title = "Inactive"
        Me.colInactive.VisibleIndex = 6
        Me.colInactive.Initialize("Inactive")
        '
        'colItemTypeID
        '
        Me.colItemTypeID.Title = "ItemTypeID"
        Me.colItemTypeID.VisibleIndex = 7
        Me.colItemTypeID.Initialize("ItemTypeID")
        '
        'colCategoryID
        '
        Me.colCategoryID.Title = "CategoryID"
        Me.colCategoryID.VisibleIndex = 8
        Me.colCategoryID.Initialize("CategoryID")
        Me.colCategoryID.Visible = False
        '
        'colTitle
        '
        Me.colTitle.Title = "eCommerce Item Title"
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 292
        Me.colTitle.Initialize("Title")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 9
        Me.colDescr.Width = 424
        Me.colDescr.Initialize("Descr")
        '
        'colSortOrder
        '
        Me.colSortOrder.Title = "Sort Order"
        Me.colSortOrder.VisibleIndex = 10
        Me.colSortOrder.Initialize("SortOrder")
        '
        'colPrice
        '
        Me.colPrice.FormatSpecifier = "c"
        Me.colPrice.Title = "Price"
        Me.colPrice.VisibleIndex = 2
        Me.colPrice.Width = 139
        Me.colPrice.Initialize("Price")
        '
        'colInfoURL
        '
        Me.colInfoURL.Title = "Info URL"
        Me.colInfoURL.VisibleIndex = 11
        Me.colInfoURL.Width = 242
        Me.colInfoURL.Initialize("InfoURL")
        '
        'colIconURL
        '
        Me.colIconURL.Title = "Icon URL"
        Me.colIconURL.VisibleIndex = 12
        Me.colIconURL.Width = 263
        Me.colIconURL.Initialize("IconURL")
        '
        'colImageURL
        '
        Me.colImageURL.Title = "Large Image URL"
        Me.colImageURL.VisibleIndex = 13
        Me.colImageURL.Width = 332
        Me.colImageURL.Initialize("ImageURL")
        '
        'colImageLink
        '
        Me.colImageLink.Title = "Large Image Link"
        Me.colImageLink.VisibleIndex = 14
        Me.colImageLink.Width = 352
        Me.colImageLink.Initialize("ImageLink")
        '
        'colSmallImageURL
        '
        Me.colSmallImageURL.Title = "Small Image URL"
        Me.colSmallImageURL.VisibleIndex = 15
        Me.colSmallImageURL.Width = 278
        Me.colSmallImageURL.Initialize("SmallImageURL")
        '
        'colSmallImageLink
        '
        Me.colSmallImageLink.Title = "Small Image Link"
        Me.colSmallImageLink.VisibleIndex = 16
        Me.colSmallImageLink.Width = 278
        Me.colSmallImageLink.Initialize("SmallImageLink")
        '
        'colSalesTax
        '
        Me.colSalesTax.Title = "Sales Tax Required"
        Me.colSalesTax.VisibleIndex = 17
        Me.colSalesTax.Width = 131
        Me.colSalesTax.Initialize("SalesTax")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 18
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 19
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 20
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colRestrictForMembersOnly
        '
        Me.colRestrictForMembersOnly.Title = "Restrict For Members Only"
        Me.colRestrictForMembersOnly.VisibleIndex = 21
        Me.colRestrictForMembersOnly.Width = 249
        Me.colRestrictForMembersOnly.Initialize("RestrictForMembersOnly")
        '
        'colRestrictForAffiliations
        '
        Me.colRestrictForAffiliations.Title = "Restrict For Affiliations"
        Me.colRestrictForAffiliations.VisibleIndex = 22
        Me.colRestrictForAffiliations.Initialize("RestrictForAffiliations")
        '
        'colExpires
        '
        Me.colExpires.Title = "Expires"
        Me.colExpires.VisibleIndex = 23
        Me.colExpires.Initialize("Expires")
        '
        'colStartDate
        '
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 24
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 25
        Me.colEndDate.Initialize("EndDate")
        '
        'coShowAsTeaserIfRestricted
        '
        Me.coShowAsTeaserIfRestricted.Title = "Show As Teaser"
        Me.coShowAsTeaserIfRestricted.VisibleIndex = 26
        Me.coShowAsTeaserIfRestricted.Width = 207
        Me.coShowAsTeaserIfRestricted.Initialize("ShowAsTeaserIfRestricted")
        '
        'colTeaserMessage
        '
        Me.colTeaserMessage.Title = "Teaser Message"
        Me.colTeaserMessage.VisibleIndex = 27
        Me.colTeaserMessage.Width = 235
        Me.colTeaserMessage.Initialize("TeaserMessage")
        '
        'colRestrictedMessage
        '
        Me.colRestrictedMessage.Title = "Restricted Message"
        Me.colRestrictedMessage.VisibleIndex = 28
        Me.colRestrictedMessage.Width = 204
        Me.colRestrictedMessage.Initialize("RestrictedMessage")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "Revenue Item Num"
        Me.colItemNum.VisibleIndex = 29
        Me.colItemNum.Width = 167
        Me.colItemNum.Initialize("ItemNum")
        '
        'colShippingUnits
        '
        Me.colShippingUnits.Title = "Shipping Units"
        Me.colShippingUnits.Visible = False
        Me.colShippingUnits.VisibleIndex = 30
        Me.colShippingUnits.Initialize("ShippingUnits")
        '
        'colShippingAmount
        '
        Me.colShippingAmount.FormatSpecifier = "c"
        Me.colShippingAmount.Title = "Shipping Amount"
        Me.colShippingAmount.Visible = False
        Me.colShippingAmount.VisibleIndex = 31
        Me.colShippingAmount.Width = 190
        Me.colShippingAmount.Initialize("ShippingAmount")
        '
        'colShippingTypeID
        '
        Me.colShippingTypeID.Title = "Shipping Type ID"
        Me.colShippingTypeID.Visible = False
        Me.colShippingTypeID.VisibleIndex = 32
        Me.colShippingTypeID.Width = 168
        Me.colShippingTypeID.Initialize("ShippingTypeID")
        '
        'colItemName
        '
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 3
        Me.colItemName.Width = 294
        Me.colItemName.Initialize("ItemName")
        '
        'colCategory
        '
        Me.colCategory.Title = "eCommerce Category"
        Me.colCategory.VisibleIndex = 0
        Me.colCategory.Width = 175
        Me.colCategory.Initialize("Category")
        '
        'colItemType
        '
        Me.colItemType.Title = "eCommerce Item Type"
        Me.colItemType.VisibleIndex = 4
        Me.colItemType.Width = 293
        Me.colItemType.Initialize("ItemType")
        '
        'colShippingType
        '
        Me.colShippingType.Title = "Shipping Type"
        Me.colShippingType.Visible = False
        Me.colShippingType.VisibleIndex = 33
        Me.colShippingType.Width = 354
        Me.colShippingType.Initialize("ShippingType")
        '
        'colInventoryQuantity
        '
        Me.colInventoryQuantity.Title = "Inventory Quantity"
        Me.colInventoryQuantity.VisibleIndex = 34
        Me.colInventoryQuantity.Width = 164
        Me.colInventoryQuantity.Initialize("InventoryQuantity")
        '
        'DsECom_Items_Display1
        '
        Me.DsECom_Items_Display1.DataSetName = "dsECom_Items_Display"
        Me.DsECom_Items_Display1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuEdit, Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "New eCommerce Item"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.Text = "Edit Selected eCommerce Item"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Delete Selected eCommerce Item"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 5
        Me.MenuItem4.Text = "Refresh eCommerce Items"
        '
        'daECommerceItems
        '
        Me.daECommerceItems.SelectCommand = Me.SqlSelectCommand1
        Me.daECommerceItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "eCom_Items", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemID", "ItemID"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("ItemTypeID", "ItemTypeID"), New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("SortOrder", "SortOrder"), New System.Data.Common.DataColumnMapping("Price", "Price"), New System.Data.Common.DataColumnMapping("InfoURL", "InfoURL"), New System.Data.Common.DataColumnMapping("IconURL", "IconURL"), New System.Data.Common.DataColumnMapping("ImageURL", "ImageURL"), New System.Data.Common.DataColumnMapping("ImageLink", "ImageLink"), New System.Data.Common.DataColumnMapping("SmallImageURL", "SmallImageURL"), New System.Data.Common.DataColumnMapping("SmallImageLink", "SmallImageLink"), New System.Data.Common.DataColumnMapping("SalesTax", "SalesTax"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("RestrictForMembersOnly", "RestrictForMembersOnly"), New System.Data.Common.DataColumnMapping("RestrictForAffiliations", "RestrictForAffiliations"), New System.Data.Common.DataColumnMapping("Expires", "Expires"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("ShowAsTeaserIfRestricted", "ShowAsTeaserIfRestricted"), New System.Data.Common.DataColumnMapping("TeaserMessage", "TeaserMessage"), New System.Data.Common.DataColumnMapping("RestrictedMessage", "RestrictedMessage"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ShippingUnits", "ShippingUnits"), New System.Data.Common.DataColumnMapping("ShippingAmount", "ShippingAmount"), New System.Data.Common.DataColumnMapping("ShippingTypeID", "ShippingTypeID"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("Category", "Category"), New System.Data.Common.DataColumnMapping("ItemType", "ItemType"), New System.Data.Common.DataColumnMapping("ShippingType", "ShippingType")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=sqlhost.example;Initial Catalog=appdb;Persist Security Info=True;User ID=appuser"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "(RIGHT CLICK TO EDIT/DELETE)"
        '
        'frmEComBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 562)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgCodes)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmEComBrowser"
        Me.ShowInTaskbar = False
        Me.Text = "eCommerce Items"
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsECom_Items_Display1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Private WithEvents dgCodes As Xceed.Grid.GridControl
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents daECommerceItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents celldataRowTemplate1ItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Inactive As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CategoryID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SortOrder As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Price As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InfoURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1IconURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ImageURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ImageLink As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SmallImageURL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SmallImageLink As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SalesTax As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RestrictForMembersOnly As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RestrictForAffiliations As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Expires As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1StartDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EndDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplateShowAsTeaserIfRestricted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TeaserMessage As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RestrictedMessage As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShippingUnits As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShippingAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShippingTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Category As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ShippingType As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Inactive As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CategoryID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SortOrder As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Price As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InfoURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1IconURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ImageURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ImageLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SmallImageURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SmallImageLink As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SalesTax As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RestrictForMembersOnly As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RestrictForAffiliations As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Expires As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRowShowAsTeaserIfRestricted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TeaserMessage As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RestrictedMessage As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShippingUnits As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShippingAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShippingTypeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Category As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ShippingType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInactive As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCategoryID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSortOrder As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInfoURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIconURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colImageURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colImageLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSmallImageURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSmallImageLink As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesTax As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRestrictForMembersOnly As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRestrictForAffiliations As Xceed.Grid.DataBoundColumn
    Friend WithEvents colExpires As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents coShowAsTeaserIfRestricted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTeaserMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRestrictedMessage As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShippingUnits As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShippingAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShippingTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCategory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colShippingType As Xceed.Grid.DataBoundColumn
    Friend WithEvents DsECom_Items_Display1 As Belbenix.dsECom_Items_Display
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents celldataRowTemplate1InventoryQuantity As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1InventoryQuantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colInventoryQuantity As Xceed.Grid.DataBoundColumn
End Class
