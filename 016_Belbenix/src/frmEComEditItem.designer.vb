Partial Class frmEComEditItem
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkSalesTax = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.numSortOrder = New System.Windows.Forms.NumericUpDown()
        Me.ddItemtype = New System.Windows.Forms.ComboBox()
        Me.grpTeaser = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRestrictedMessage = New System.Windows.Forms.TextBox()
        Me.chkShowAsTeaser = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTeaserMessage = New System.Windows.Forms.TextBox()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.grpExpireDates = New System.Windows.Forms.GroupBox()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.grpAffiliations = New System.Windows.Forms.GroupBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.dgAffCodes = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.ddAffCodes = New System.Windows.Forms.ComboBox()
        Me.chkRestrictForAffiliations = New System.Windows.Forms.CheckBox()
        Me.chkMembersOnly = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdProfileLookUpNone = New System.Windows.Forms.Button()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.txtUnitOfMeasure = New System.Windows.Forms.TextBox()
        Me.numMinOrder = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ddSalesTaxRevenueItem = New System.Windows.Forms.ComboBox()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtLargeImageURL = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLargeImageLink = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSmallImageURL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSmallImageLink = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtIconURL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInfoURL = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dgItemOptionTypes = New Xceed.Grid.GridControl()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.dsOptionTypes = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgItemOptions = New Xceed.Grid.GridControl()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.DsECommerceItemOptionsDisplay1 = New Belbenix.dsECommerceItemOptionsDisplay()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dgItemShippingTypes = New Xceed.Grid.GridControl()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.dsItemShippingTypes = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoAddInventory = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.numInventoryItems = New System.Windows.Forms.NumericUpDown()
        Me.rdoRemoveInventory = New System.Windows.Forms.RadioButton()
        Me.cmdUpdateInventory = New System.Windows.Forms.Button()
        Me.txtItemsAvailable = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkLimitedInventory = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.grpWebContent = New System.Windows.Forms.GroupBox()
        Me.ddWebContentType = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ddWebContent = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDownloadAccessDays = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkAllowDownload = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSearchKeywords = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.dgCustomFields = New System.Windows.Forms.DataGridView()
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemTypeCustomFieldID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dsCustomFields = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.grpCategories = New System.Windows.Forms.GroupBox()
        Me.dgCategories = New Xceed.Grid.GridControl()
        Me.cmdRemoveCategory = New System.Windows.Forms.Button()
        Me.cmdAddCategory = New System.Windows.Forms.Button()
        Me.ddCategories = New System.Windows.Forms.ComboBox()
        Me.colOptionType1 = New Xceed.Grid.DataBoundColumn()
        Me.colOptionTypeID1 = New Xceed.Grid.DataBoundColumn()
        Me.colRequired = New Xceed.Grid.DataBoundColumn()
        Me.colSortOrder1 = New Xceed.Grid.DataBoundColumn()
        Me.colTitle1 = New Xceed.Grid.DataBoundColumn()
        Me.colItemOptionTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colItemID1 = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate3OptionType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3OptionTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Required = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3SortOrder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ItemOptionTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ItemID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3OptionType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OptionTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Required = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3SortOrder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ItemOptionTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ItemID = New Xceed.Grid.ColumnManagerCell()
        Me.colOptionID = New Xceed.Grid.DataBoundColumn()
        Me.colItemID = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAddToPrice = New Xceed.Grid.DataBoundColumn()
        Me.colAddToShippingUnits = New Xceed.Grid.DataBoundColumn()
        Me.colAddToShippingPrice = New Xceed.Grid.DataBoundColumn()
        Me.colOptionType = New Xceed.Grid.DataBoundColumn()
        Me.colOptionTypeDisplayTitle = New Xceed.Grid.DataBoundColumn()
        Me.colItemOptionTypeID1 = New Xceed.Grid.DataBoundColumn()
        Me.colSortOrder = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate2OptionID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Title1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Descr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToPrice1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToShippingUnits1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToShippingPrice1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OptionType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OptionTypeDisplayTitle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemOptionTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SortOrder1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2OptionID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ItemID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Title1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToPrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToShippingUnits1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToShippingPrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OptionType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OptionTypeDisplayTitle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ItemOptionTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SortOrder1 = New Xceed.Grid.ColumnManagerCell()
        Me.colItemShippingTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colItemID2 = New Xceed.Grid.DataBoundColumn()
        Me.colShippingTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colFixedAmount = New Xceed.Grid.DataBoundColumn()
        Me.colVariableAmount = New Xceed.Grid.DataBoundColumn()
        Me.colShippingUnits = New Xceed.Grid.DataBoundColumn()
        Me.colShippingUnitLabel = New Xceed.Grid.DataBoundColumn()
        Me.colFormula = New Xceed.Grid.DataBoundColumn()
        Me.colShippingType = New Xceed.Grid.DataBoundColumn()
        Me.cellDataRow1ItemShippingTypeID = New Xceed.Grid.DataCell()
        Me.cellDataRow1ItemID = New Xceed.Grid.DataCell()
        Me.cellDataRow1ShippingTypeID = New Xceed.Grid.DataCell()
        Me.cellDataRow1FixedAmount = New Xceed.Grid.DataCell()
        Me.cellDataRow1VariableAmount = New Xceed.Grid.DataCell()
        Me.cellDataRow1ShippingUnits = New Xceed.Grid.DataCell()
        Me.cellDataRow1ShippingUnitLabel = New Xceed.Grid.DataCell()
        Me.cellDataRow1Formula = New Xceed.Grid.DataCell()
        Me.cellDataRow1ShippingType = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow4ItemShippingTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ShippingTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4FixedAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4VariableAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ShippingUnits = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ShippingUnitLabel = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Formula = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ShippingType = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2OptionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OptionTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToShippingUnits = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AddToShippingPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SortOrder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OptionType = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2OptionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OptionTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToShippingUnits = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AddToShippingPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SortOrder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OptionType = New Xceed.Grid.ColumnManagerCell()
        Me.dsAffCodes = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.dsCategories = New System.Data.DataSet()
        Me.dtCategories = New System.Data.DataTable()
        Me.dcCategoryName = New System.Data.DataColumn()
        Me.dcCategoryID = New System.Data.DataColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.daECommerceItemOptions = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        CType(Me.numSortOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTeaser.SuspendLayout()
        Me.grpExpireDates.SuspendLayout()
        Me.grpAffiliations.SuspendLayout()
        CType(Me.dgAffCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.numMinOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.dgItemOptionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsOptionTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgItemOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsECommerceItemOptionsDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgItemShippingTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsItemShippingTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numInventoryItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.grpWebContent.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.dgCustomFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCustomFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.grpCategories.SuspendLayout()
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAffCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Location = New System.Drawing.Point(102, 614)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 28)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(17, 614)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(79, 28)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "Save"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Item Type:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(185, 35)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(577, 22)
        Me.txtTitle.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Title:"
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(185, 65)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(577, 42)
        Me.txtDescr.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 14)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Description:"
        '
        'chkSalesTax
        '
        Me.chkSalesTax.AutoSize = True
        Me.chkSalesTax.Location = New System.Drawing.Point(23, 276)
        Me.chkSalesTax.Name = "chkSalesTax"
        Me.chkSalesTax.Size = New System.Drawing.Size(215, 18)
        Me.chkSalesTax.TabIndex = 4
        Me.chkSalesTax.Text = "Charge Sales Tax for this item"
        Me.chkSalesTax.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Sort Order:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Item Price:"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(185, 167)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(124, 22)
        Me.txtPrice.TabIndex = 5
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSortOrder
        '
        Me.numSortOrder.Location = New System.Drawing.Point(167, 12)
        Me.numSortOrder.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSortOrder.Name = "numSortOrder"
        Me.numSortOrder.Size = New System.Drawing.Size(100, 22)
        Me.numSortOrder.TabIndex = 0
        Me.numSortOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSortOrder.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ddItemtype
        '
        Me.ddItemtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ddItemtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddItemtype.FormattingEnabled = True
        Me.ddItemtype.Location = New System.Drawing.Point(185, 112)
        Me.ddItemtype.Name = "ddItemtype"
        Me.ddItemtype.Size = New System.Drawing.Size(577, 22)
        Me.ddItemtype.TabIndex = 2
        '
        'grpTeaser
        '
        Me.grpTeaser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTeaser.Controls.Add(Me.Label4)
        Me.grpTeaser.Controls.Add(Me.txtRestrictedMessage)
        Me.grpTeaser.Controls.Add(Me.chkShowAsTeaser)
        Me.grpTeaser.Controls.Add(Me.Label14)
        Me.grpTeaser.Controls.Add(Me.txtTeaserMessage)
        Me.grpTeaser.Enabled = False
        Me.grpTeaser.Location = New System.Drawing.Point(11, 201)
        Me.grpTeaser.Name = "grpTeaser"
        Me.grpTeaser.Size = New System.Drawing.Size(652, 113)
        Me.grpTeaser.TabIndex = 104
        Me.grpTeaser.TabStop = False
        Me.grpTeaser.Text = "Restriction Teaser"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 14)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "Restricted Message:"
        '
        'txtRestrictedMessage
        '
        Me.txtRestrictedMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtRestrictedMessage.Location = New System.Drawing.Point(138, 73)
        Me.txtRestrictedMessage.Name = "txtRestrictedMessage"
        Me.txtRestrictedMessage.Size = New System.Drawing.Size(496, 22)
        Me.txtRestrictedMessage.TabIndex = 104
        '
        'chkShowAsTeaser
        '
        Me.chkShowAsTeaser.AutoSize = True
        Me.chkShowAsTeaser.Checked = True
        Me.chkShowAsTeaser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAsTeaser.Location = New System.Drawing.Point(6, 21)
        Me.chkShowAsTeaser.Name = "chkShowAsTeaser"
        Me.chkShowAsTeaser.Size = New System.Drawing.Size(227, 18)
        Me.chkShowAsTeaser.TabIndex = 0
        Me.chkShowAsTeaser.Text = "Show Restricted Item As Teaser"
        Me.chkShowAsTeaser.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 14)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "Teaser Message:"
        '
        'txtTeaserMessage
        '
        Me.txtTeaserMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtTeaserMessage.Location = New System.Drawing.Point(138, 45)
        Me.txtTeaserMessage.Name = "txtTeaserMessage"
        Me.txtTeaserMessage.Size = New System.Drawing.Size(496, 22)
        Me.txtTeaserMessage.TabIndex = 1
        '
        'chkExpires
        '
        Me.chkExpires.AutoSize = True
        Me.chkExpires.Location = New System.Drawing.Point(22, 66)
        Me.chkExpires.Name = "chkExpires"
        Me.chkExpires.Size = New System.Drawing.Size(72, 18)
        Me.chkExpires.TabIndex = 2
        Me.chkExpires.Text = "Expires"
        Me.chkExpires.UseVisualStyleBackColor = True
        '
        'grpExpireDates
        '
        Me.grpExpireDates.Controls.Add(Me.dteEndDate)
        Me.grpExpireDates.Controls.Add(Me.dteStartDate)
        Me.grpExpireDates.Controls.Add(Me.Label15)
        Me.grpExpireDates.Controls.Add(Me.Label16)
        Me.grpExpireDates.Enabled = False
        Me.grpExpireDates.Location = New System.Drawing.Point(23, 90)
        Me.grpExpireDates.Name = "grpExpireDates"
        Me.grpExpireDates.Size = New System.Drawing.Size(325, 76)
        Me.grpExpireDates.TabIndex = 3
        Me.grpExpireDates.TabStop = False
        Me.grpExpireDates.Text = "Expires Dates:"
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(144, 39)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(135, 22)
        Me.dteEndDate.TabIndex = 1
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(144, 14)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(135, 22)
        Me.dteStartDate.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 14)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "End Date"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 14)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Start Date"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 14)
        Me.Label17.TabIndex = 105
        Me.Label17.Text = "Item Restrictions"
        '
        'grpAffiliations
        '
        Me.grpAffiliations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAffiliations.Controls.Add(Me.cmdRemove)
        Me.grpAffiliations.Controls.Add(Me.dgAffCodes)
        Me.grpAffiliations.Controls.Add(Me.cmdAdd)
        Me.grpAffiliations.Controls.Add(Me.ddAffCodes)
        Me.grpAffiliations.Enabled = False
        Me.grpAffiliations.Location = New System.Drawing.Point(10, 77)
        Me.grpAffiliations.Name = "grpAffiliations"
        Me.grpAffiliations.Size = New System.Drawing.Size(653, 118)
        Me.grpAffiliations.TabIndex = 103
        Me.grpAffiliations.TabStop = False
        Me.grpAffiliations.Text = "The following affiliations are granted access to this event item:"
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Location = New System.Drawing.Point(567, 20)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'dgAffCodes
        '
        Me.dgAffCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAffCodes.DataRowTemplate = Me.dataRowTemplate1
        Me.dgAffCodes.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgAffCodes.Location = New System.Drawing.Point(6, 49)
        Me.dgAffCodes.Name = "dgAffCodes"
        Me.dgAffCodes.ReadOnly = True
        Me.dgAffCodes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgAffCodes.Size = New System.Drawing.Size(641, 63)
        Me.dgAffCodes.TabIndex = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(484, 20)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(80, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'ddAffCodes
        '
        Me.ddAffCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ddAffCodes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAffCodes.Location = New System.Drawing.Point(6, 21)
        Me.ddAffCodes.Name = "ddAffCodes"
        Me.ddAffCodes.Size = New System.Drawing.Size(472, 22)
        Me.ddAffCodes.TabIndex = 0
        '
        'chkRestrictForAffiliations
        '
        Me.chkRestrictForAffiliations.AutoSize = True
        Me.chkRestrictForAffiliations.Location = New System.Drawing.Point(9, 53)
        Me.chkRestrictForAffiliations.Name = "chkRestrictForAffiliations"
        Me.chkRestrictForAffiliations.Size = New System.Drawing.Size(170, 18)
        Me.chkRestrictForAffiliations.TabIndex = 102
        Me.chkRestrictForAffiliations.Text = "Restrict For Affiliations:"
        '
        'chkMembersOnly
        '
        Me.chkMembersOnly.AutoSize = True
        Me.chkMembersOnly.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMembersOnly.Location = New System.Drawing.Point(9, 29)
        Me.chkMembersOnly.Name = "chkMembersOnly"
        Me.chkMembersOnly.Size = New System.Drawing.Size(190, 18)
        Me.chkMembersOnly.TabIndex = 101
        Me.chkMembersOnly.Text = "Restrict For Members Only"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Location = New System.Drawing.Point(12, 222)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(766, 386)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdProfileLookUpNone)
        Me.TabPage1.Controls.Add(Me.cmdProfileLookUp)
        Me.TabPage1.Controls.Add(Me.lblProfileName)
        Me.TabPage1.Controls.Add(Me.txtProfileID)
        Me.TabPage1.Controls.Add(Me.txtUnitOfMeasure)
        Me.TabPage1.Controls.Add(Me.numMinOrder)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.ddSalesTaxRevenueItem)
        Me.TabPage1.Controls.Add(Me.chkInactive)
        Me.TabPage1.Controls.Add(Me.chkExpires)
        Me.TabPage1.Controls.Add(Me.grpExpireDates)
        Me.TabPage1.Controls.Add(Me.chkSalesTax)
        Me.TabPage1.Controls.Add(Me.numSortOrder)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 42)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 340)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdProfileLookUpNone
        '
        Me.cmdProfileLookUpNone.AutoSize = True
        Me.cmdProfileLookUpNone.Location = New System.Drawing.Point(291, 176)
        Me.cmdProfileLookUpNone.Name = "cmdProfileLookUpNone"
        Me.cmdProfileLookUpNone.Size = New System.Drawing.Size(57, 28)
        Me.cmdProfileLookUpNone.TabIndex = 15
        Me.cmdProfileLookUpNone.Text = "None"
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.AutoSize = True
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(256, 176)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(33, 28)
        Me.cmdProfileLookUp.TabIndex = 14
        Me.cmdProfileLookUp.Text = "..."
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Location = New System.Drawing.Point(354, 181)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(40, 14)
        Me.lblProfileName.TabIndex = 13
        Me.lblProfileName.Text = "None"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(167, 178)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfileID.Size = New System.Drawing.Size(83, 22)
        Me.txtProfileID.TabIndex = 12
        Me.txtProfileID.Text = "0"
        Me.txtProfileID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUnitOfMeasure
        '
        Me.txtUnitOfMeasure.Location = New System.Drawing.Point(167, 210)
        Me.txtUnitOfMeasure.Name = "txtUnitOfMeasure"
        Me.txtUnitOfMeasure.Size = New System.Drawing.Size(432, 22)
        Me.txtUnitOfMeasure.TabIndex = 11
        '
        'numMinOrder
        '
        Me.numMinOrder.Location = New System.Drawing.Point(167, 242)
        Me.numMinOrder.Name = "numMinOrder"
        Me.numMinOrder.Size = New System.Drawing.Size(83, 22)
        Me.numMinOrder.TabIndex = 10
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(22, 244)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 14)
        Me.Label32.TabIndex = 9
        Me.Label32.Text = "Minimum Order"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(22, 214)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(108, 14)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Unit Of Measure"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(20, 181)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 14)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Profile ID"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(22, 303)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(159, 14)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Sales Tax Revenue Item"
        '
        'ddSalesTaxRevenueItem
        '
        Me.ddSalesTaxRevenueItem.FormattingEnabled = True
        Me.ddSalesTaxRevenueItem.Location = New System.Drawing.Point(220, 300)
        Me.ddSalesTaxRevenueItem.Name = "ddSalesTaxRevenueItem"
        Me.ddSalesTaxRevenueItem.Size = New System.Drawing.Size(367, 22)
        Me.ddSalesTaxRevenueItem.TabIndex = 5
        '
        'chkInactive
        '
        Me.chkInactive.AutoSize = True
        Me.chkInactive.Location = New System.Drawing.Point(22, 42)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(76, 18)
        Me.chkInactive.TabIndex = 1
        Me.chkInactive.Text = "Inactive"
        Me.chkInactive.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.txtLargeImageURL)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.txtLargeImageLink)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.txtSmallImageURL)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.txtSmallImageLink)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.txtIconURL)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.txtInfoURL)
        Me.TabPage4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(758, 342)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Images"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 14)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Large Image URL:"
        '
        'txtLargeImageURL
        '
        Me.txtLargeImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtLargeImageURL.Location = New System.Drawing.Point(179, 10)
        Me.txtLargeImageURL.Name = "txtLargeImageURL"
        Me.txtLargeImageURL.Size = New System.Drawing.Size(484, 22)
        Me.txtLargeImageURL.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 39)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(149, 14)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "Large Image Link URL:"
        '
        'txtLargeImageLink
        '
        Me.txtLargeImageLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtLargeImageLink.Location = New System.Drawing.Point(179, 36)
        Me.txtLargeImageLink.Name = "txtLargeImageLink"
        Me.txtLargeImageLink.Size = New System.Drawing.Size(484, 22)
        Me.txtLargeImageLink.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Small Image URL:"
        '
        'txtSmallImageURL
        '
        Me.txtSmallImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSmallImageURL.Location = New System.Drawing.Point(179, 63)
        Me.txtSmallImageURL.Name = "txtSmallImageURL"
        Me.txtSmallImageURL.Size = New System.Drawing.Size(484, 22)
        Me.txtSmallImageURL.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Small Image Link URL:"
        '
        'txtSmallImageLink
        '
        Me.txtSmallImageLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtSmallImageLink.Location = New System.Drawing.Point(179, 89)
        Me.txtSmallImageLink.Name = "txtSmallImageLink"
        Me.txtSmallImageLink.Size = New System.Drawing.Size(484, 22)
        Me.txtSmallImageLink.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Special Icon URL:"
        '
        'txtIconURL
        '
        Me.txtIconURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtIconURL.Location = New System.Drawing.Point(179, 115)
        Me.txtIconURL.Name = "txtIconURL"
        Me.txtIconURL.Size = New System.Drawing.Size(484, 22)
        Me.txtIconURL.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 14)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Information URL:"
        Me.Label9.Visible = False
        '
        'txtInfoURL
        '
        Me.txtInfoURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInfoURL.Location = New System.Drawing.Point(179, 141)
        Me.txtInfoURL.Name = "txtInfoURL"
        Me.txtInfoURL.Size = New System.Drawing.Size(484, 22)
        Me.txtInfoURL.TabIndex = 5
        Me.txtInfoURL.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.dgItemOptionTypes)
        Me.TabPage6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(758, 342)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Option Types"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(206, 14)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "eCommerce Item Option Types:"
        '
        'dgItemOptionTypes
        '
        Me.dgItemOptionTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItemOptionTypes.DataMember = "Table1"
        Me.dgItemOptionTypes.DataRowTemplate = Me.dataRowTemplate3
        Me.dgItemOptionTypes.DataSource = Me.dsOptionTypes
        Me.dgItemOptionTypes.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgItemOptionTypes.Location = New System.Drawing.Point(12, 31)
        Me.dgItemOptionTypes.Name = "dgItemOptionTypes"
        Me.dgItemOptionTypes.ReadOnly = True
        Me.dgItemOptionTypes.Size = New System.Drawing.Size(734, 333)
        Me.dgItemOptionTypes.TabIndex = 0
        '
        'dsOptionTypes
        '
        Me.dsOptionTypes.DataSetName = "NewDataSet"
        Me.dsOptionTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "OptionType"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "OptionTypeID"
        Me.DataColumn3.DataType = GetType(Integer)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Required"
        Me.DataColumn4.DataType = GetType(Boolean)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "SortOrder"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Title"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ItemOptionTypeID"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ItemID"
        Me.DataColumn8.DataType = GetType(Integer)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.dgItemOptions)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(758, 342)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Options"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(172, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "eCommerce Item Options:"
        '
        'dgItemOptions
        '
        Me.dgItemOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItemOptions.DataMember = "eCom_ItemOptions"
        Me.dgItemOptions.DataRowTemplate = Me.dataRowTemplate2
        Me.dgItemOptions.DataSource = Me.DsECommerceItemOptionsDisplay1
        Me.dgItemOptions.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgItemOptions.Location = New System.Drawing.Point(12, 31)
        Me.dgItemOptions.Name = "dgItemOptions"
        Me.dgItemOptions.ReadOnly = True
        Me.dgItemOptions.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgItemOptions.Size = New System.Drawing.Size(734, 333)
        Me.dgItemOptions.TabIndex = 0
        '
        'DsECommerceItemOptionsDisplay1
        '
        Me.DsECommerceItemOptionsDisplay1.DataSetName = "dsECommerceItemOptionsDisplay"
        Me.DsECommerceItemOptionsDisplay1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.dgItemShippingTypes)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(758, 342)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Shipping"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 14)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Shipping Types:"
        '
        'dgItemShippingTypes
        '
        Me.dgItemShippingTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItemShippingTypes.DataMember = "Table1"
        Me.dgItemShippingTypes.DataRowTemplate = Me.DataRow1
        Me.dgItemShippingTypes.DataSource = Me.dsItemShippingTypes
        Me.dgItemShippingTypes.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgItemShippingTypes.Location = New System.Drawing.Point(12, 29)
        Me.dgItemShippingTypes.Name = "dgItemShippingTypes"
        Me.dgItemShippingTypes.ReadOnly = True
        Me.dgItemShippingTypes.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgItemShippingTypes.Size = New System.Drawing.Size(734, 335)
        Me.dgItemShippingTypes.TabIndex = 2
        '
        'dsItemShippingTypes
        '
        Me.dsItemShippingTypes.DataSetName = "NewDataSet"
        Me.dsItemShippingTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "ItemShippingTypeID"
        Me.DataColumn9.DataType = GetType(Integer)
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ItemID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ShippingTypeID"
        Me.DataColumn11.DataType = GetType(Integer)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "FixedAmount"
        Me.DataColumn12.DataType = GetType(Double)
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "VariableAmount"
        Me.DataColumn13.DataType = GetType(Double)
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "ShippingUnits"
        Me.DataColumn14.DataType = GetType(Double)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "ShippingUnitLabel"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "Formula"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "ShippingType"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox1)
        Me.TabPage9.Controls.Add(Me.txtItemsAvailable)
        Me.TabPage9.Controls.Add(Me.Label28)
        Me.TabPage9.Controls.Add(Me.chkLimitedInventory)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(758, 342)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Inventory"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoAddInventory)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.numInventoryItems)
        Me.GroupBox1.Controls.Add(Me.rdoRemoveInventory)
        Me.GroupBox1.Controls.Add(Me.cmdUpdateInventory)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(644, 49)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inventory Management"
        '
        'rdoAddInventory
        '
        Me.rdoAddInventory.AutoSize = True
        Me.rdoAddInventory.Checked = True
        Me.rdoAddInventory.Location = New System.Drawing.Point(15, 21)
        Me.rdoAddInventory.Name = "rdoAddInventory"
        Me.rdoAddInventory.Size = New System.Drawing.Size(49, 18)
        Me.rdoAddInventory.TabIndex = 12
        Me.rdoAddInventory.TabStop = True
        Me.rdoAddInventory.Text = "Add"
        Me.rdoAddInventory.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(333, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(143, 14)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "Items From Inventory"
        '
        'numInventoryItems
        '
        Me.numInventoryItems.Location = New System.Drawing.Point(197, 17)
        Me.numInventoryItems.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numInventoryItems.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInventoryItems.Name = "numInventoryItems"
        Me.numInventoryItems.Size = New System.Drawing.Size(119, 22)
        Me.numInventoryItems.TabIndex = 10
        Me.numInventoryItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numInventoryItems.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rdoRemoveInventory
        '
        Me.rdoRemoveInventory.AutoSize = True
        Me.rdoRemoveInventory.Location = New System.Drawing.Point(70, 21)
        Me.rdoRemoveInventory.Name = "rdoRemoveInventory"
        Me.rdoRemoveInventory.Size = New System.Drawing.Size(75, 18)
        Me.rdoRemoveInventory.TabIndex = 13
        Me.rdoRemoveInventory.Text = "Remove"
        Me.rdoRemoveInventory.UseVisualStyleBackColor = True
        '
        'cmdUpdateInventory
        '
        Me.cmdUpdateInventory.Location = New System.Drawing.Point(494, 17)
        Me.cmdUpdateInventory.Name = "cmdUpdateInventory"
        Me.cmdUpdateInventory.Size = New System.Drawing.Size(131, 23)
        Me.cmdUpdateInventory.TabIndex = 11
        Me.cmdUpdateInventory.Text = "Update Inventory"
        Me.cmdUpdateInventory.UseVisualStyleBackColor = True
        '
        'txtItemsAvailable
        '
        Me.txtItemsAvailable.Location = New System.Drawing.Point(209, 48)
        Me.txtItemsAvailable.Name = "txtItemsAvailable"
        Me.txtItemsAvailable.ReadOnly = True
        Me.txtItemsAvailable.Size = New System.Drawing.Size(119, 22)
        Me.txtItemsAvailable.TabIndex = 18
        Me.txtItemsAvailable.Text = "0"
        Me.txtItemsAvailable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 14)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "Inventory Items Available"
        '
        'chkLimitedInventory
        '
        Me.chkLimitedInventory.AutoSize = True
        Me.chkLimitedInventory.Location = New System.Drawing.Point(12, 14)
        Me.chkLimitedInventory.Name = "chkLimitedInventory"
        Me.chkLimitedInventory.Size = New System.Drawing.Size(136, 18)
        Me.chkLimitedInventory.TabIndex = 16
        Me.chkLimitedInventory.Text = "Limited Inventory"
        Me.chkLimitedInventory.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grpWebContent)
        Me.TabPage7.Controls.Add(Me.chkAllowDownload)
        Me.TabPage7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(758, 342)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Downloadable Web Content"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'grpWebContent
        '
        Me.grpWebContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWebContent.Controls.Add(Me.ddWebContentType)
        Me.grpWebContent.Controls.Add(Me.Label25)
        Me.grpWebContent.Controls.Add(Me.ddWebContent)
        Me.grpWebContent.Controls.Add(Me.Label21)
        Me.grpWebContent.Controls.Add(Me.txtDownloadAccessDays)
        Me.grpWebContent.Controls.Add(Me.Label24)
        Me.grpWebContent.Enabled = False
        Me.grpWebContent.Location = New System.Drawing.Point(13, 37)
        Me.grpWebContent.Name = "grpWebContent"
        Me.grpWebContent.Size = New System.Drawing.Size(733, 346)
        Me.grpWebContent.TabIndex = 7
        Me.grpWebContent.TabStop = False
        Me.grpWebContent.Text = "Web Content To Download:"
        '
        'ddWebContentType
        '
        Me.ddWebContentType.FormattingEnabled = True
        Me.ddWebContentType.Location = New System.Drawing.Point(178, 34)
        Me.ddWebContentType.Name = "ddWebContentType"
        Me.ddWebContentType.Size = New System.Drawing.Size(474, 22)
        Me.ddWebContentType.TabIndex = 10
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(18, 37)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 14)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "Web Content Type:"
        '
        'ddWebContent
        '
        Me.ddWebContent.FormattingEnabled = True
        Me.ddWebContent.Location = New System.Drawing.Point(178, 62)
        Me.ddWebContent.Name = "ddWebContent"
        Me.ddWebContent.Size = New System.Drawing.Size(474, 22)
        Me.ddWebContent.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(143, 14)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Web Content Record:"
        '
        'txtDownloadAccessDays
        '
        Me.txtDownloadAccessDays.Location = New System.Drawing.Point(308, 90)
        Me.txtDownloadAccessDays.Name = "txtDownloadAccessDays"
        Me.txtDownloadAccessDays.Size = New System.Drawing.Size(46, 22)
        Me.txtDownloadAccessDays.TabIndex = 6
        Me.txtDownloadAccessDays.Text = "1"
        Me.txtDownloadAccessDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(286, 14)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Days to allow access to this web content for"
        '
        'chkAllowDownload
        '
        Me.chkAllowDownload.AutoSize = True
        Me.chkAllowDownload.Location = New System.Drawing.Point(13, 13)
        Me.chkAllowDownload.Name = "chkAllowDownload"
        Me.chkAllowDownload.Size = New System.Drawing.Size(126, 18)
        Me.chkAllowDownload.TabIndex = 0
        Me.chkAllowDownload.Text = "Allow Download"
        Me.chkAllowDownload.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.grpTeaser)
        Me.TabPage2.Controls.Add(Me.chkMembersOnly)
        Me.TabPage2.Controls.Add(Me.chkRestrictForAffiliations)
        Me.TabPage2.Controls.Add(Me.grpAffiliations)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(758, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Restrictions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.txtSearchKeywords)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(758, 342)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Search Keywords"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(121, 14)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Search Keywords:"
        '
        'txtSearchKeywords
        '
        Me.txtSearchKeywords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearchKeywords.Location = New System.Drawing.Point(14, 28)
        Me.txtSearchKeywords.Multiline = True
        Me.txtSearchKeywords.Name = "txtSearchKeywords"
        Me.txtSearchKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearchKeywords.Size = New System.Drawing.Size(732, 279)
        Me.txtSearchKeywords.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.dgCustomFields)
        Me.TabPage10.Controls.Add(Me.Label34)
        Me.TabPage10.Location = New System.Drawing.Point(4, 40)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(758, 342)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = " Custom Fields"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'dgCustomFields
        '
        Me.dgCustomFields.AllowUserToAddRows = False
        Me.dgCustomFields.AllowUserToDeleteRows = False
        Me.dgCustomFields.AutoGenerateColumns = False
        Me.dgCustomFields.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCustomFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCustomFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameDataGridViewTextBoxColumn, Me.ValueDataGridViewTextBoxColumn, Me.ItemTypeCustomFieldID})
        Me.dgCustomFields.DataMember = "Table1"
        Me.dgCustomFields.DataSource = Me.dsCustomFields
        Me.dgCustomFields.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgCustomFields.Location = New System.Drawing.Point(14, 38)
        Me.dgCustomFields.Name = "dgCustomFields"
        Me.dgCustomFields.RowHeadersVisible = False
        Me.dgCustomFields.RowTemplate.Height = 24
        Me.dgCustomFields.Size = New System.Drawing.Size(732, 291)
        Me.dgCustomFields.TabIndex = 9
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.NameDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        Me.NameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ValueDataGridViewTextBoxColumn
        '
        Me.ValueDataGridViewTextBoxColumn.DataPropertyName = "Value"
        Me.ValueDataGridViewTextBoxColumn.HeaderText = "Value"
        Me.ValueDataGridViewTextBoxColumn.Name = "ValueDataGridViewTextBoxColumn"
        '
        'ItemTypeCustomFieldID
        '
        Me.ItemTypeCustomFieldID.DataPropertyName = "ItemTypeCustomFieldID"
        Me.ItemTypeCustomFieldID.HeaderText = "Custom Field ID"
        Me.ItemTypeCustomFieldID.Name = "ItemTypeCustomFieldID"
        Me.ItemTypeCustomFieldID.ReadOnly = True
        Me.ItemTypeCustomFieldID.Visible = False
        '
        'dsCustomFields
        '
        Me.dsCustomFields.DataSetName = "NewDataSet"
        Me.dsCustomFields.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn18, Me.DataColumn19, Me.DataColumn20})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Name"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Value"
        '
        'DataColumn20
        '
        Me.DataColumn20.Caption = "Custom Field ID"
        Me.DataColumn20.ColumnName = "ItemTypeCustomFieldID"
        Me.DataColumn20.DataType = GetType(Integer)
        Me.DataColumn20.DefaultValue = 0
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.Point(11, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(175, 14)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Item Type Custom Fields:"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.grpCategories)
        Me.TabPage11.Location = New System.Drawing.Point(4, 40)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(758, 342)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Categories"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'grpCategories
        '
        Me.grpCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCategories.Controls.Add(Me.dgCategories)
        Me.grpCategories.Controls.Add(Me.cmdRemoveCategory)
        Me.grpCategories.Controls.Add(Me.cmdAddCategory)
        Me.grpCategories.Controls.Add(Me.ddCategories)
        Me.grpCategories.Location = New System.Drawing.Point(6, 6)
        Me.grpCategories.Name = "grpCategories"
        Me.grpCategories.Size = New System.Drawing.Size(653, 318)
        Me.grpCategories.TabIndex = 104
        Me.grpCategories.TabStop = False
        Me.grpCategories.Text = "The following categories are assigned to this event item:"
        '
        'dgCategories
        '
        Me.dgCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCategories.Location = New System.Drawing.Point(6, 49)
        Me.dgCategories.Name = "dgCategories"
        Me.dgCategories.ReadOnly = True
        Me.dgCategories.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgCategories.Size = New System.Drawing.Size(641, 263)
        Me.dgCategories.TabIndex = 3
        '
        'cmdRemoveCategory
        '
        Me.cmdRemoveCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemoveCategory.Location = New System.Drawing.Point(567, 20)
        Me.cmdRemoveCategory.Name = "cmdRemoveCategory"
        Me.cmdRemoveCategory.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemoveCategory.TabIndex = 2
        Me.cmdRemoveCategory.Text = "Remove"
        Me.cmdRemoveCategory.UseVisualStyleBackColor = True
        '
        'cmdAddCategory
        '
        Me.cmdAddCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddCategory.Location = New System.Drawing.Point(484, 20)
        Me.cmdAddCategory.Name = "cmdAddCategory"
        Me.cmdAddCategory.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddCategory.TabIndex = 1
        Me.cmdAddCategory.Text = "Add"
        Me.cmdAddCategory.UseVisualStyleBackColor = True
        '
        'ddCategories
        '
        Me.ddCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ddCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCategories.Location = New System.Drawing.Point(6, 21)
        Me.ddCategories.Name = "ddCategories"
        Me.ddCategories.Size = New System.Drawing.Size(472, 22)
        Me.ddCategories.TabIndex = 0
        '
        'colOptionType1
        '
        Me.colOptionType1.Title = "Option Type"
        Me.colOptionType1.VisibleIndex = 3
        Me.colOptionType1.Width = 265
        '
        'colOptionTypeID1
        '
        Me.colOptionTypeID1.Title = "OptionTypeID"
        Me.colOptionTypeID1.VisibleIndex = 4
        '
        'colRequired
        '
        Me.colRequired.Title = "Required"
        Me.colRequired.Visible = False
        Me.colRequired.VisibleIndex = 1
        '
        'colSortOrder1
        '
        Me.colSortOrder1.Title = "Sort Order"
        Me.colSortOrder1.VisibleIndex = 2
        '
        'colTitle1
        '
        Me.colTitle1.Title = "Display Title"
        Me.colTitle1.VisibleIndex = 0
        Me.colTitle1.Width = 284
        '
        'colItemOptionTypeID
        '
        Me.colItemOptionTypeID.Title = "Item Option Type ID"
        Me.colItemOptionTypeID.VisibleIndex = 5
        Me.colItemOptionTypeID.Width = 145
        '
        'colItemID1
        '
        Me.colItemID1.Title = "ItemID"
        Me.colItemID1.VisibleIndex = 6
        '
        'colOptionID
        '
        Me.colOptionID.Title = "OptionID"
        Me.colOptionID.VisibleIndex = 6
        '
        'colItemID
        '
        Me.colItemID.Title = "ItemID"
        Me.colItemID.VisibleIndex = 7
        '
        'colTitle
        '
        Me.colTitle.Title = "Option Title"
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 279
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 5
        Me.colDescr.Width = 437
        '
        'colAddToPrice
        '
        Me.colAddToPrice.FormatSpecifier = "c"
        Me.colAddToPrice.Title = "Add To Price"
        Me.colAddToPrice.VisibleIndex = 2
        Me.colAddToPrice.Width = 125
        '
        'colAddToShippingUnits
        '
        Me.colAddToShippingUnits.Title = "Add To Shipping Units"
        Me.colAddToShippingUnits.VisibleIndex = 4
        Me.colAddToShippingUnits.Width = 160
        '
        'colAddToShippingPrice
        '
        Me.colAddToShippingPrice.FormatSpecifier = "c"
        Me.colAddToShippingPrice.Title = "Add To Shipping Price"
        Me.colAddToShippingPrice.VisibleIndex = 3
        Me.colAddToShippingPrice.Width = 142
        '
        'colOptionType
        '
        Me.colOptionType.Title = "Option Type"
        Me.colOptionType.VisibleIndex = 8
        Me.colOptionType.Width = 253
        '
        'colOptionTypeDisplayTitle
        '
        Me.colOptionTypeDisplayTitle.Title = "Option Type Display Title"
        Me.colOptionTypeDisplayTitle.VisibleIndex = 0
        Me.colOptionTypeDisplayTitle.Width = 252
        '
        'colItemOptionTypeID1
        '
        Me.colItemOptionTypeID1.Title = "Item Option Type ID"
        Me.colItemOptionTypeID1.VisibleIndex = 9
        Me.colItemOptionTypeID1.Width = 176
        '
        'colSortOrder
        '
        Me.colSortOrder.Title = "Sort Order"
        Me.colSortOrder.VisibleIndex = 10
        '
        'colItemShippingTypeID
        '
        Me.colItemShippingTypeID.Title = "Item Shipping Type ID"
        Me.colItemShippingTypeID.VisibleIndex = 5
        Me.colItemShippingTypeID.Width = 160
        '
        'colItemID2
        '
        Me.colItemID2.Title = "ItemID"
        Me.colItemID2.Visible = False
        Me.colItemID2.VisibleIndex = 6
        '
        'colShippingTypeID
        '
        Me.colShippingTypeID.Title = "Shipping Type ID"
        Me.colShippingTypeID.VisibleIndex = 7
        Me.colShippingTypeID.Width = 177
        '
        'colFixedAmount
        '
        Me.colFixedAmount.FormatSpecifier = "c"
        Me.colFixedAmount.Title = "Fixed Amount"
        Me.colFixedAmount.VisibleIndex = 1
        Me.colFixedAmount.Width = 109
        '
        'colVariableAmount
        '
        Me.colVariableAmount.FormatSpecifier = "c"
        Me.colVariableAmount.Title = "Variable Amount"
        Me.colVariableAmount.VisibleIndex = 2
        Me.colVariableAmount.Width = 120
        '
        'colShippingUnits
        '
        Me.colShippingUnits.Title = "Shipping Units"
        Me.colShippingUnits.VisibleIndex = 3
        Me.colShippingUnits.Width = 117
        '
        'colShippingUnitLabel
        '
        Me.colShippingUnitLabel.Title = "Shipping Unit Label"
        Me.colShippingUnitLabel.VisibleIndex = 4
        Me.colShippingUnitLabel.Width = 173
        '
        'colFormula
        '
        Me.colFormula.Title = "Shipping Amount Formula"
        Me.colFormula.VisibleIndex = 8
        Me.colFormula.Width = 342
        '
        'colShippingType
        '
        Me.colShippingType.Title = "Shipping Type"
        Me.colShippingType.VisibleIndex = 0
        Me.colShippingType.Width = 264
        '
        'dsAffCodes
        '
        Me.dsAffCodes.DataSetName = "NewDataSet"
        Me.dsAffCodes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AffCode"
        '
        'dsCategories
        '
        Me.dsCategories.DataSetName = "NewDataSet"
        Me.dsCategories.Tables.AddRange(New System.Data.DataTable() {Me.dtCategories})
        '
        'dtCategories
        '
        Me.dtCategories.Columns.AddRange(New System.Data.DataColumn() {Me.dcCategoryName, Me.dcCategoryID})
        Me.dtCategories.TableName = "Table1"
        '
        'dcCategoryName
        '
        Me.dcCategoryName.ColumnName = "Category"
        '
        'dcCategoryID
        '
        Me.dcCategoryID.ColumnName = "CategoryID"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(14, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 14)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "eCommerce Item"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(185, 139)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(577, 22)
        Me.ddRevenueItem.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 142)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 14)
        Me.Label19.TabIndex = 108
        Me.Label19.Text = "Revenue Item:"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "New Item Option"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Edit Selected Item Option"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "Delete Selected Item Option"
        '
        'daECommerceItemOptions
        '
        Me.daECommerceItemOptions.SelectCommand = Me.SqlSelectCommand1
        Me.daECommerceItemOptions.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "eCom_ItemOptions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("OptionID", "OptionID"), New System.Data.Common.DataColumnMapping("ItemID", "ItemID"), New System.Data.Common.DataColumnMapping("OptionTypeID", "OptionTypeID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("AddToPrice", "AddToPrice"), New System.Data.Common.DataColumnMapping("AddToShippingUnits", "AddToShippingUnits"), New System.Data.Common.DataColumnMapping("AddToShippingPrice", "AddToShippingPrice"), New System.Data.Common.DataColumnMapping("Required", "Required"), New System.Data.Common.DataColumnMapping("SortOrder", "SortOrder"), New System.Data.Common.DataColumnMapping("OptionType", "OptionType")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select eCom_ItemOptions.*, ISNULL(OptionType, '') as OptionType from eCom_ItemOpt" & _
    "ions Left outer Join eCom_OptionType On eCom_ItemOptions.OptionTypeID = eCom_Opt" & _
    "ionType.OptiontypeID"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=db01.example;Initial Catalog=appdb;Persist Security In" & _
            "fo=True;User ID=appuser"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem8, Me.MenuItem7})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "New Option Type"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "Edit Selected Option Type"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "Delete Selected Option Type"
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "New Shipping Type"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "Edit Selected Shippinng Type"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "Delete Selected Shipping Type"
        '
        'frmEComEditItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(782, 650)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ddItemtype)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmEComEditItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eCommerce Item"
        CType(Me.numSortOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTeaser.ResumeLayout(False)
        Me.grpTeaser.PerformLayout()
        Me.grpExpireDates.ResumeLayout(False)
        Me.grpExpireDates.PerformLayout()
        Me.grpAffiliations.ResumeLayout(False)
        CType(Me.dgAffCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.numMinOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.dgItemOptionTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsOptionTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgItemOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsECommerceItemOptionsDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dgItemShippingTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsItemShippingTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numInventoryItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.grpWebContent.ResumeLayout(False)
        Me.grpWebContent.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.dgCustomFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCustomFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.grpCategories.ResumeLayout(False)
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAffCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
