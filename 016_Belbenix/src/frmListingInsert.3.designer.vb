Partial Class frmListingInsert
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCategoryID = New System.Windows.Forms.TextBox()
        Me.DsCategoryAndSubCategory1 = New Belbenix.dsCategoryAndSubCategory()
        Me.txtSubCategoryID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddCategory = New System.Windows.Forms.ComboBox()
        Me.ddSubCategory = New System.Windows.Forms.ComboBox()
        Me.chkPrintListing = New System.Windows.Forms.CheckBox()
        Me.chkWebListing = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.lblASF = New System.Windows.Forms.Label()
        Me.chkPrimaryListing = New System.Windows.Forms.CheckBox()
        Me.dteExpires = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblEntity = New System.Windows.Forms.Label()
        Me.ddEntity = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRep = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtListingNotes = New System.Windows.Forms.TextBox()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.chkDefaultAppearance = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdRedirectURLLookUp = New System.Windows.Forms.Button()
        Me.cmdLogoURLLookUp = New System.Windows.Forms.Button()
        Me.txtBusinessLogo = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtURLRedirect = New System.Windows.Forms.TextBox()
        Me.txtListingFontSize = New System.Windows.Forms.TextBox()
        Me.cmdFontStyle = New System.Windows.Forms.Button()
        Me.txtListingFontStyle = New System.Windows.Forms.TextBox()
        Me.cmdColorBorder = New System.Windows.Forms.Button()
        Me.cmdColorFont = New System.Windows.Forms.Button()
        Me.cmdColorHighlightBox = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ddListingBorderSize = New System.Windows.Forms.ComboBox()
        Me.txtListingBorderColor = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtListingFontColor = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtHighlightBoxColor = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ddDetailsListingType = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ddListingType = New System.Windows.Forms.ComboBox()
        Me.txtListingPrefix = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ddSortPosition = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkOverrideProfile = New System.Windows.Forms.CheckBox()
        Me.grpProfileOverrides = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.txtDisplayName = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.grpSystemOverrides = New System.Windows.Forms.GroupBox()
        Me.chkShowFax = New System.Windows.Forms.CheckBox()
        Me.chkShowPhone = New System.Windows.Forms.CheckBox()
        Me.chkShowAddress = New System.Windows.Forms.CheckBox()
        Me.chkShowEmail = New System.Windows.Forms.CheckBox()
        Me.chkShowWebsite = New System.Windows.Forms.CheckBox()
        Me.chkShowBusinessDescription = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.txtMapPage = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkShowMap = New System.Windows.Forms.CheckBox()
        Me.chkOverrideSystem = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDirections = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtShortDescr = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtProductsAndServices = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtHTMLOverride = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.daListingCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daListingSubCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ddRelatedProfileOverride = New System.Windows.Forms.ComboBox()
        CType(Me.DsCategoryAndSubCategory1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpProfileOverrides.SuspendLayout()
        Me.grpSystemOverrides.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(8, 24)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(112, 22)
        Me.txtProfileID.TabIndex = 60
        Me.txtProfileID.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "ProfileID"
        '
        'txtCategoryID
        '
        Me.txtCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCategoryAndSubCategory1, "ListingCategory.CategoryID", True))
        Me.txtCategoryID.Location = New System.Drawing.Point(512, 64)
        Me.txtCategoryID.Name = "txtCategoryID"
        Me.txtCategoryID.ReadOnly = True
        Me.txtCategoryID.Size = New System.Drawing.Size(112, 22)
        Me.txtCategoryID.TabIndex = 64
        Me.txtCategoryID.Text = "0"
        '
        'DsCategoryAndSubCategory1
        '
        Me.DsCategoryAndSubCategory1.DataSetName = "dsCategoryAndSubCategory"
        Me.DsCategoryAndSubCategory1.EnforceConstraints = False
        Me.DsCategoryAndSubCategory1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCategoryAndSubCategory1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtSubCategoryID
        '
        Me.txtSubCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCategoryAndSubCategory1, "ListingSubCategory.SubCategoryID", True))
        Me.txtSubCategoryID.Location = New System.Drawing.Point(512, 104)
        Me.txtSubCategoryID.Name = "txtSubCategoryID"
        Me.txtSubCategoryID.ReadOnly = True
        Me.txtSubCategoryID.Size = New System.Drawing.Size(112, 22)
        Me.txtSubCategoryID.TabIndex = 66
        Me.txtSubCategoryID.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(512, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 14)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Sub-Category ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(512, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 14)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Category ID"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 14)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "NEW LISTING FOR"
        '
        'ddCategory
        '
        Me.ddCategory.DataSource = Me.DsCategoryAndSubCategory1
        Me.ddCategory.DisplayMember = "ListingCategory.Category"
        Me.ddCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCategory.FormattingEnabled = True
        Me.ddCategory.Location = New System.Drawing.Point(8, 64)
        Me.ddCategory.MaxDropDownItems = 25
        Me.ddCategory.Name = "ddCategory"
        Me.ddCategory.Size = New System.Drawing.Size(472, 22)
        Me.ddCategory.TabIndex = 0
        Me.ddCategory.ValueMember = "ListingCategory.CategoryID"
        '
        'ddSubCategory
        '
        Me.ddSubCategory.DataSource = Me.DsCategoryAndSubCategory1
        Me.ddSubCategory.DisplayMember = "ListingSubCategory.SubCategory"
        Me.ddSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSubCategory.FormattingEnabled = True
        Me.ddSubCategory.Location = New System.Drawing.Point(8, 104)
        Me.ddSubCategory.MaxDropDownItems = 25
        Me.ddSubCategory.Name = "ddSubCategory"
        Me.ddSubCategory.Size = New System.Drawing.Size(472, 22)
        Me.ddSubCategory.TabIndex = 1
        Me.ddSubCategory.ValueMember = "ListingSubCategory.SubCategoryID"
        '
        'chkPrintListing
        '
        Me.chkPrintListing.AutoSize = True
        Me.chkPrintListing.Checked = True
        Me.chkPrintListing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrintListing.Location = New System.Drawing.Point(256, 128)
        Me.chkPrintListing.Name = "chkPrintListing"
        Me.chkPrintListing.Size = New System.Drawing.Size(100, 18)
        Me.chkPrintListing.TabIndex = 4
        Me.chkPrintListing.Text = "Print Listing"
        '
        'chkWebListing
        '
        Me.chkWebListing.AutoSize = True
        Me.chkWebListing.Checked = True
        Me.chkWebListing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWebListing.Location = New System.Drawing.Point(128, 128)
        Me.chkWebListing.Name = "chkWebListing"
        Me.chkWebListing.Size = New System.Drawing.Size(99, 18)
        Me.chkWebListing.TabIndex = 3
        Me.chkWebListing.Text = "Web Listing"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 14)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "Sub-Category"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 14)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "Category"
        '
        'ddSoldBy
        '
        Me.ddSoldBy.DataSource = Me.DsUserPickList1
        Me.ddSoldBy.DisplayMember = "Users.UserName"
        Me.ddSoldBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSoldBy.FormattingEnabled = True
        Me.ddSoldBy.Location = New System.Drawing.Point(16, 64)
        Me.ddSoldBy.Name = "ddSoldBy"
        Me.ddSoldBy.Size = New System.Drawing.Size(296, 22)
        Me.ddSoldBy.TabIndex = 2
        Me.ddSoldBy.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 14)
        Me.Label15.TabIndex = 97
        Me.Label15.Text = "Sold By"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(16, 624)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(136, 28)
        Me.cmdSave.TabIndex = 98
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.Location = New System.Drawing.Point(160, 624)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(125, 28)
        Me.cmdCancel.TabIndex = 99
        Me.cmdCancel.Text = "Cancel"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 16)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Address 2"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'lblASF
        '
        Me.lblASF.AutoSize = True
        Me.lblASF.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblASF.Location = New System.Drawing.Point(149, 0)
        Me.lblASF.Name = "lblASF"
        Me.lblASF.Size = New System.Drawing.Size(0, 14)
        Me.lblASF.TabIndex = 105
        '
        'chkPrimaryListing
        '
        Me.chkPrimaryListing.AutoSize = True
        Me.chkPrimaryListing.Checked = True
        Me.chkPrimaryListing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrimaryListing.Location = New System.Drawing.Point(8, 128)
        Me.chkPrimaryListing.Name = "chkPrimaryListing"
        Me.chkPrimaryListing.Size = New System.Drawing.Size(118, 18)
        Me.chkPrimaryListing.TabIndex = 2
        Me.chkPrimaryListing.Text = "Primary Listing"
        '
        'dteExpires
        '
        Me.dteExpires.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteExpires.Location = New System.Drawing.Point(136, 24)
        Me.dteExpires.Name = "dteExpires"
        Me.dteExpires.Size = New System.Drawing.Size(176, 22)
        Me.dteExpires.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(136, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 14)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Date Expires"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(826, 594)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblEntity)
        Me.TabPage1.Controls.Add(Me.ddEntity)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.chkActive)
        Me.TabPage1.Controls.Add(Me.txtSubCategoryID)
        Me.TabPage1.Controls.Add(Me.txtProfileID)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ddSubCategory)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.chkPrimaryListing)
        Me.TabPage1.Controls.Add(Me.txtCategoryID)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ddCategory)
        Me.TabPage1.Controls.Add(Me.chkPrintListing)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.chkWebListing)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(818, 567)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Listing Main"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblEntity
        '
        Me.lblEntity.AutoSize = True
        Me.lblEntity.Location = New System.Drawing.Point(509, 8)
        Me.lblEntity.Name = "lblEntity"
        Me.lblEntity.Size = New System.Drawing.Size(43, 14)
        Me.lblEntity.TabIndex = 139
        Me.lblEntity.Text = "Entity"
        '
        'ddEntity
        '
        Me.ddEntity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddEntity.FormattingEnabled = True
        Me.ddEntity.Location = New System.Drawing.Point(509, 24)
        Me.ddEntity.Name = "ddEntity"
        Me.ddEntity.Size = New System.Drawing.Size(242, 22)
        Me.ddEntity.TabIndex = 138
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRep)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtListingNotes)
        Me.GroupBox3.Controls.Add(Me.dteExpires)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.chkExpires)
        Me.GroupBox3.Controls.Add(Me.ddSoldBy)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 167)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(743, 270)
        Me.GroupBox3.TabIndex = 115
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Admin"
        '
        'txtRep
        '
        Me.txtRep.Location = New System.Drawing.Point(16, 108)
        Me.txtRep.Name = "txtRep"
        Me.txtRep.Size = New System.Drawing.Size(320, 22)
        Me.txtRep.TabIndex = 144
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 93)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 14)
        Me.Label38.TabIndex = 145
        Me.Label38.Text = "Rep"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 14)
        Me.Label21.TabIndex = 143
        Me.Label21.Text = "Listing Notes"
        '
        'txtListingNotes
        '
        Me.txtListingNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtListingNotes.Location = New System.Drawing.Point(16, 152)
        Me.txtListingNotes.MaxLength = 1000
        Me.txtListingNotes.Multiline = True
        Me.txtListingNotes.Name = "txtListingNotes"
        Me.txtListingNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtListingNotes.Size = New System.Drawing.Size(709, 85)
        Me.txtListingNotes.TabIndex = 142
        '
        'chkExpires
        '
        Me.chkExpires.AutoSize = True
        Me.chkExpires.Location = New System.Drawing.Point(16, 24)
        Me.chkExpires.Name = "chkExpires"
        Me.chkExpires.Size = New System.Drawing.Size(117, 18)
        Me.chkExpires.TabIndex = 0
        Me.chkExpires.Text = "Listing Expires"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(376, 128)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(108, 18)
        Me.chkActive.TabIndex = 5
        Me.chkActive.Text = "Active Listing"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.chkDefaultAppearance)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.txtListingPrefix)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.ddSortPosition)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(818, 568)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Listing Appearance"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(196, 446)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(216, 14)
        Me.Label46.TabIndex = 147
        Me.Label46.Text = "(Applies only to Classic Directory)"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(558, 446)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(202, 14)
        Me.Label47.TabIndex = 146
        Me.Label47.Text = "(Applies only to BelbeNix Local)"
        '
        'chkDefaultAppearance
        '
        Me.chkDefaultAppearance.AutoSize = True
        Me.chkDefaultAppearance.Checked = True
        Me.chkDefaultAppearance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefaultAppearance.Location = New System.Drawing.Point(12, 73)
        Me.chkDefaultAppearance.Name = "chkDefaultAppearance"
        Me.chkDefaultAppearance.Size = New System.Drawing.Size(231, 18)
        Me.chkDefaultAppearance.TabIndex = 144
        Me.chkDefaultAppearance.Text = "Use Default Appearance Scheme"
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cmdRedirectURLLookUp)
        Me.GroupBox1.Controls.Add(Me.cmdLogoURLLookUp)
        Me.GroupBox1.Controls.Add(Me.txtBusinessLogo)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtURLRedirect)
        Me.GroupBox1.Controls.Add(Me.txtListingFontSize)
        Me.GroupBox1.Controls.Add(Me.cmdFontStyle)
        Me.GroupBox1.Controls.Add(Me.txtListingFontStyle)
        Me.GroupBox1.Controls.Add(Me.cmdColorBorder)
        Me.GroupBox1.Controls.Add(Me.cmdColorFont)
        Me.GroupBox1.Controls.Add(Me.cmdColorHighlightBox)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.ddListingBorderSize)
        Me.GroupBox1.Controls.Add(Me.txtListingBorderColor)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtListingFontColor)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtHighlightBoxColor)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 332)
        Me.GroupBox1.TabIndex = 145
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Appearance Override"
        '
        'cmdRedirectURLLookUp
        '
        Me.cmdRedirectURLLookUp.AutoSize = True
        Me.cmdRedirectURLLookUp.Location = New System.Drawing.Point(318, 249)
        Me.cmdRedirectURLLookUp.Name = "cmdRedirectURLLookUp"
        Me.cmdRedirectURLLookUp.Size = New System.Drawing.Size(33, 28)
        Me.cmdRedirectURLLookUp.TabIndex = 154
        Me.cmdRedirectURLLookUp.Text = "..."
        Me.cmdRedirectURLLookUp.UseVisualStyleBackColor = True
        '
        'cmdLogoURLLookUp
        '
        Me.cmdLogoURLLookUp.AutoSize = True
        Me.cmdLogoURLLookUp.Location = New System.Drawing.Point(318, 200)
        Me.cmdLogoURLLookUp.Name = "cmdLogoURLLookUp"
        Me.cmdLogoURLLookUp.Size = New System.Drawing.Size(33, 28)
        Me.cmdLogoURLLookUp.TabIndex = 153
        Me.cmdLogoURLLookUp.Text = "..."
        Me.cmdLogoURLLookUp.UseVisualStyleBackColor = True
        '
        'txtBusinessLogo
        '
        Me.txtBusinessLogo.Location = New System.Drawing.Point(16, 200)
        Me.txtBusinessLogo.MaxLength = 1000
        Me.txtBusinessLogo.Name = "txtBusinessLogo"
        Me.txtBusinessLogo.Size = New System.Drawing.Size(301, 22)
        Me.txtBusinessLogo.TabIndex = 149
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 179)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 14)
        Me.Label22.TabIndex = 152
        Me.Label22.Text = "Business Logo"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 229)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 14)
        Me.Label19.TabIndex = 151
        Me.Label19.Text = "URL Redirect"
        '
        'txtURLRedirect
        '
        Me.txtURLRedirect.Location = New System.Drawing.Point(16, 250)
        Me.txtURLRedirect.MaxLength = 1000
        Me.txtURLRedirect.Name = "txtURLRedirect"
        Me.txtURLRedirect.Size = New System.Drawing.Size(301, 22)
        Me.txtURLRedirect.TabIndex = 150
        '
        'txtListingFontSize
        '
        Me.txtListingFontSize.Location = New System.Drawing.Point(216, 150)
        Me.txtListingFontSize.MaxLength = 1000
        Me.txtListingFontSize.Name = "txtListingFontSize"
        Me.txtListingFontSize.Size = New System.Drawing.Size(136, 22)
        Me.txtListingFontSize.TabIndex = 134
        Me.txtListingFontSize.Text = "0"
        Me.txtListingFontSize.Visible = False
        '
        'cmdFontStyle
        '
        Me.cmdFontStyle.AutoSize = True
        Me.cmdFontStyle.Location = New System.Drawing.Point(361, 98)
        Me.cmdFontStyle.Name = "cmdFontStyle"
        Me.cmdFontStyle.Size = New System.Drawing.Size(33, 28)
        Me.cmdFontStyle.TabIndex = 133
        Me.cmdFontStyle.Text = "..."
        '
        'txtListingFontStyle
        '
        Me.txtListingFontStyle.Location = New System.Drawing.Point(219, 100)
        Me.txtListingFontStyle.MaxLength = 1000
        Me.txtListingFontStyle.Name = "txtListingFontStyle"
        Me.txtListingFontStyle.Size = New System.Drawing.Size(136, 22)
        Me.txtListingFontStyle.TabIndex = 3
        '
        'cmdColorBorder
        '
        Me.cmdColorBorder.AutoSize = True
        Me.cmdColorBorder.Location = New System.Drawing.Point(152, 150)
        Me.cmdColorBorder.Name = "cmdColorBorder"
        Me.cmdColorBorder.Size = New System.Drawing.Size(33, 28)
        Me.cmdColorBorder.TabIndex = 131
        Me.cmdColorBorder.Text = "..."
        '
        'cmdColorFont
        '
        Me.cmdColorFont.AutoSize = True
        Me.cmdColorFont.Location = New System.Drawing.Point(155, 100)
        Me.cmdColorFont.Name = "cmdColorFont"
        Me.cmdColorFont.Size = New System.Drawing.Size(33, 28)
        Me.cmdColorFont.TabIndex = 130
        Me.cmdColorFont.Text = "..."
        '
        'cmdColorHighlightBox
        '
        Me.cmdColorHighlightBox.AutoSize = True
        Me.cmdColorHighlightBox.Location = New System.Drawing.Point(152, 45)
        Me.cmdColorHighlightBox.Name = "cmdColorHighlightBox"
        Me.cmdColorHighlightBox.Size = New System.Drawing.Size(33, 28)
        Me.cmdColorHighlightBox.TabIndex = 129
        Me.cmdColorHighlightBox.Text = "..."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(216, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 14)
        Me.Label29.TabIndex = 128
        Me.Label29.Text = "Font Style"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(216, 129)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 14)
        Me.Label28.TabIndex = 126
        Me.Label28.Text = "Font Size"
        Me.Label28.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(216, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 14)
        Me.Label27.TabIndex = 124
        Me.Label27.Text = "Border Size"
        '
        'ddListingBorderSize
        '
        Me.ddListingBorderSize.FormattingEnabled = True
        Me.ddListingBorderSize.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.ddListingBorderSize.Location = New System.Drawing.Point(216, 45)
        Me.ddListingBorderSize.Name = "ddListingBorderSize"
        Me.ddListingBorderSize.Size = New System.Drawing.Size(136, 22)
        Me.ddListingBorderSize.TabIndex = 2
        Me.ddListingBorderSize.Text = "0"
        '
        'txtListingBorderColor
        '
        Me.txtListingBorderColor.Location = New System.Drawing.Point(16, 150)
        Me.txtListingBorderColor.MaxLength = 1000
        Me.txtListingBorderColor.Name = "txtListingBorderColor"
        Me.txtListingBorderColor.Size = New System.Drawing.Size(136, 22)
        Me.txtListingBorderColor.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 129)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(131, 14)
        Me.Label26.TabIndex = 121
        Me.Label26.Text = "Listing Border Color"
        '
        'txtListingFontColor
        '
        Me.txtListingFontColor.Location = New System.Drawing.Point(19, 100)
        Me.txtListingFontColor.MaxLength = 1000
        Me.txtListingFontColor.Name = "txtListingFontColor"
        Me.txtListingFontColor.Size = New System.Drawing.Size(136, 22)
        Me.txtListingFontColor.TabIndex = 120
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 75)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(117, 14)
        Me.Label25.TabIndex = 119
        Me.Label25.Text = "Listing Font Color"
        '
        'txtHighlightBoxColor
        '
        Me.txtHighlightBoxColor.Location = New System.Drawing.Point(16, 45)
        Me.txtHighlightBoxColor.MaxLength = 1000
        Me.txtHighlightBoxColor.Name = "txtHighlightBoxColor"
        Me.txtHighlightBoxColor.Size = New System.Drawing.Size(136, 22)
        Me.txtHighlightBoxColor.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(16, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(133, 14)
        Me.Label24.TabIndex = 117
        Me.Label24.Text = "Highlight Box Colors"
        '
        'GroupBox4
        '
        Me.GroupBox4.AutoSize = True
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.ddDetailsListingType)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.ddListingType)
        Me.GroupBox4.Location = New System.Drawing.Point(428, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 332)
        Me.GroupBox4.TabIndex = 143
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Appearance Override"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(18, 89)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(128, 14)
        Me.Label45.TabIndex = 147
        Me.Label45.Text = "Details Listing Type"
        '
        'ddDetailsListingType
        '
        Me.ddDetailsListingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddDetailsListingType.FormattingEnabled = True
        Me.ddDetailsListingType.Location = New System.Drawing.Point(18, 112)
        Me.ddDetailsListingType.Name = "ddDetailsListingType"
        Me.ddDetailsListingType.Size = New System.Drawing.Size(242, 22)
        Me.ddDetailsListingType.TabIndex = 146
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(15, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 14)
        Me.Label40.TabIndex = 145
        Me.Label40.Text = "Listing Type"
        '
        'ddListingType
        '
        Me.ddListingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddListingType.FormattingEnabled = True
        Me.ddListingType.Location = New System.Drawing.Point(18, 49)
        Me.ddListingType.Name = "ddListingType"
        Me.ddListingType.Size = New System.Drawing.Size(242, 22)
        Me.ddListingType.TabIndex = 144
        '
        'txtListingPrefix
        '
        Me.txtListingPrefix.Location = New System.Drawing.Point(340, 33)
        Me.txtListingPrefix.MaxLength = 1000
        Me.txtListingPrefix.Name = "txtListingPrefix"
        Me.txtListingPrefix.Size = New System.Drawing.Size(24, 22)
        Me.txtListingPrefix.TabIndex = 142
        Me.txtListingPrefix.Text = "ZZ"
        Me.txtListingPrefix.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 14)
        Me.Label23.TabIndex = 141
        Me.Label23.Text = "Position of Listing"
        '
        'ddSortPosition
        '
        Me.ddSortPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSortPosition.FormattingEnabled = True
        Me.ddSortPosition.Items.AddRange(New Object() {"Alphabetical (Default)", "Level 9", "Level 8", "Level 7", "Level 6", "Level 5", "Level 4", "Level 3", "Level 2", "Level 1 (Highest Possible Sort Order)"})
        Me.ddSortPosition.Location = New System.Drawing.Point(12, 33)
        Me.ddSortPosition.Name = "ddSortPosition"
        Me.ddSortPosition.Size = New System.Drawing.Size(328, 22)
        Me.ddSortPosition.TabIndex = 140
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkOverrideProfile)
        Me.TabPage2.Controls.Add(Me.grpProfileOverrides)
        Me.TabPage2.Controls.Add(Me.grpSystemOverrides)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.chkShowMap)
        Me.TabPage2.Controls.Add(Me.chkOverrideSystem)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(818, 567)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Listing Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkOverrideProfile
        '
        Me.chkOverrideProfile.AutoSize = True
        Me.chkOverrideProfile.Location = New System.Drawing.Point(12, 12)
        Me.chkOverrideProfile.Name = "chkOverrideProfile"
        Me.chkOverrideProfile.Size = New System.Drawing.Size(228, 18)
        Me.chkOverrideProfile.TabIndex = 143
        Me.chkOverrideProfile.Text = "Override Profile Default Settings"
        '
        'grpProfileOverrides
        '
        Me.grpProfileOverrides.AutoSize = True
        Me.grpProfileOverrides.Controls.Add(Me.ddRelatedProfileOverride)
        Me.grpProfileOverrides.Controls.Add(Me.Label48)
        Me.grpProfileOverrides.Controls.Add(Me.Label35)
        Me.grpProfileOverrides.Controls.Add(Me.txtPhone2)
        Me.grpProfileOverrides.Controls.Add(Me.txtDisplayName)
        Me.grpProfileOverrides.Controls.Add(Me.Label39)
        Me.grpProfileOverrides.Controls.Add(Me.Label36)
        Me.grpProfileOverrides.Controls.Add(Me.txtCity)
        Me.grpProfileOverrides.Controls.Add(Me.Label11)
        Me.grpProfileOverrides.Controls.Add(Me.txtEmail)
        Me.grpProfileOverrides.Controls.Add(Me.ddState)
        Me.grpProfileOverrides.Controls.Add(Me.Label4)
        Me.grpProfileOverrides.Controls.Add(Me.Label20)
        Me.grpProfileOverrides.Controls.Add(Me.txtZip)
        Me.grpProfileOverrides.Controls.Add(Me.txtAddress1)
        Me.grpProfileOverrides.Controls.Add(Me.Label12)
        Me.grpProfileOverrides.Controls.Add(Me.txtWebsite)
        Me.grpProfileOverrides.Controls.Add(Me.txtAddress2)
        Me.grpProfileOverrides.Controls.Add(Me.txtZipExt)
        Me.grpProfileOverrides.Controls.Add(Me.Label14)
        Me.grpProfileOverrides.Controls.Add(Me.Label10)
        Me.grpProfileOverrides.Controls.Add(Me.txtPhone)
        Me.grpProfileOverrides.Controls.Add(Me.Label16)
        Me.grpProfileOverrides.Controls.Add(Me.Label5)
        Me.grpProfileOverrides.Controls.Add(Me.txtFax)
        Me.grpProfileOverrides.Controls.Add(Me.Label37)
        Me.grpProfileOverrides.Enabled = False
        Me.grpProfileOverrides.Location = New System.Drawing.Point(12, 40)
        Me.grpProfileOverrides.Name = "grpProfileOverrides"
        Me.grpProfileOverrides.Size = New System.Drawing.Size(752, 289)
        Me.grpProfileOverrides.TabIndex = 144
        Me.grpProfileOverrides.TabStop = False
        Me.grpProfileOverrides.Text = "Listing Overrides"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(518, 225)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 14)
        Me.Label35.TabIndex = 124
        Me.Label35.Text = "Phone 2"
        '
        'txtPhone2
        '
        Me.txtPhone2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone2.Location = New System.Drawing.Point(521, 246)
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(111, 22)
        Me.txtPhone2.TabIndex = 10
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(8, 37)
        Me.txtDisplayName.MaxLength = 500
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(738, 22)
        Me.txtDisplayName.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 14)
        Me.Label39.TabIndex = 121
        Me.Label39.Text = "Display Name"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(398, 225)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 14)
        Me.Label36.TabIndex = 117
        Me.Label36.Text = "Phone 1"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(8, 246)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(136, 22)
        Me.txtCity.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(149, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 14)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "State/Prov"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(401, 142)
        Me.txtEmail.MaxLength = 500
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(345, 22)
        Me.txtEmail.TabIndex = 7
        '
        'ddState
        '
        Me.ddState.FormattingEnabled = True
        Me.ddState.Location = New System.Drawing.Point(152, 246)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(72, 22)
        Me.ddState.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(401, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 14)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "Website"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 14)
        Me.Label20.TabIndex = 111
        Me.Label20.Text = "Address 2"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(240, 246)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(103, 22)
        Me.txtZip.TabIndex = 5
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(8, 142)
        Me.txtAddress1.MaxLength = 254
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(387, 22)
        Me.txtAddress1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(237, 225)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 14)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Zip/Postal Code"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(401, 196)
        Me.txtWebsite.MaxLength = 1000
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(345, 22)
        Me.txtWebsite.TabIndex = 8
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(8, 196)
        Me.txtAddress2.MaxLength = 254
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(387, 22)
        Me.txtAddress2.TabIndex = 2
        '
        'txtZipExt
        '
        Me.txtZipExt.Location = New System.Drawing.Point(349, 246)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(48, 22)
        Me.txtZipExt.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(346, 225)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 14)
        Me.Label14.TabIndex = 95
        Me.Label14.Text = "Zip Ext"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 225)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 14)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "City"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(402, 246)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(111, 22)
        Me.txtPhone.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 14)
        Me.Label16.TabIndex = 102
        Me.Label16.Text = "Address 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(401, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 14)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Email"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(641, 246)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(105, 22)
        Me.txtFax.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(638, 225)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(28, 14)
        Me.Label37.TabIndex = 119
        Me.Label37.Text = "Fax"
        '
        'grpSystemOverrides
        '
        Me.grpSystemOverrides.AutoSize = True
        Me.grpSystemOverrides.Controls.Add(Me.chkShowFax)
        Me.grpSystemOverrides.Controls.Add(Me.chkShowPhone)
        Me.grpSystemOverrides.Controls.Add(Me.chkShowAddress)
        Me.grpSystemOverrides.Controls.Add(Me.chkShowEmail)
        Me.grpSystemOverrides.Controls.Add(Me.chkShowWebsite)
        Me.grpSystemOverrides.Controls.Add(Me.chkShowBusinessDescription)
        Me.grpSystemOverrides.Enabled = False
        Me.grpSystemOverrides.Location = New System.Drawing.Point(13, 363)
        Me.grpSystemOverrides.Name = "grpSystemOverrides"
        Me.grpSystemOverrides.Size = New System.Drawing.Size(384, 122)
        Me.grpSystemOverrides.TabIndex = 142
        Me.grpSystemOverrides.TabStop = False
        Me.grpSystemOverrides.Text = "System Overrides"
        '
        'chkShowFax
        '
        Me.chkShowFax.Location = New System.Drawing.Point(18, 73)
        Me.chkShowFax.Name = "chkShowFax"
        Me.chkShowFax.Size = New System.Drawing.Size(160, 24)
        Me.chkShowFax.TabIndex = 5
        Me.chkShowFax.Text = "Show Fax"
        '
        'chkShowPhone
        '
        Me.chkShowPhone.Location = New System.Drawing.Point(18, 49)
        Me.chkShowPhone.Name = "chkShowPhone"
        Me.chkShowPhone.Size = New System.Drawing.Size(160, 24)
        Me.chkShowPhone.TabIndex = 4
        Me.chkShowPhone.Text = "Show Phone Number"
        '
        'chkShowAddress
        '
        Me.chkShowAddress.Location = New System.Drawing.Point(18, 25)
        Me.chkShowAddress.Name = "chkShowAddress"
        Me.chkShowAddress.Size = New System.Drawing.Size(160, 24)
        Me.chkShowAddress.TabIndex = 3
        Me.chkShowAddress.Text = "Show Address"
        '
        'chkShowEmail
        '
        Me.chkShowEmail.Location = New System.Drawing.Point(178, 73)
        Me.chkShowEmail.Name = "chkShowEmail"
        Me.chkShowEmail.Size = New System.Drawing.Size(160, 24)
        Me.chkShowEmail.TabIndex = 8
        Me.chkShowEmail.Text = "Show E-mail Address"
        '
        'chkShowWebsite
        '
        Me.chkShowWebsite.Location = New System.Drawing.Point(178, 49)
        Me.chkShowWebsite.Name = "chkShowWebsite"
        Me.chkShowWebsite.Size = New System.Drawing.Size(184, 24)
        Me.chkShowWebsite.TabIndex = 7
        Me.chkShowWebsite.Text = "Show Website URL"
        '
        'chkShowBusinessDescription
        '
        Me.chkShowBusinessDescription.Location = New System.Drawing.Point(178, 25)
        Me.chkShowBusinessDescription.Name = "chkShowBusinessDescription"
        Me.chkShowBusinessDescription.Size = New System.Drawing.Size(200, 24)
        Me.chkShowBusinessDescription.TabIndex = 6
        Me.chkShowBusinessDescription.Text = "Show Business Description"
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.txtLongitude)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.txtLatitude)
        Me.GroupBox2.Controls.Add(Me.txtMapPage)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Location = New System.Drawing.Point(416, 363)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 196)
        Me.GroupBox2.TabIndex = 138
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Map Override"
        '
        'txtLongitude
        '
        Me.txtLongitude.Location = New System.Drawing.Point(19, 95)
        Me.txtLongitude.MaxLength = 1000
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.Size = New System.Drawing.Size(136, 22)
        Me.txtLongitude.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(16, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 131
        Me.Label30.Text = "Longitude"
        '
        'txtLatitude
        '
        Me.txtLatitude.Location = New System.Drawing.Point(19, 45)
        Me.txtLatitude.MaxLength = 1000
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.Size = New System.Drawing.Size(136, 22)
        Me.txtLatitude.TabIndex = 0
        '
        'txtMapPage
        '
        Me.txtMapPage.Location = New System.Drawing.Point(19, 145)
        Me.txtMapPage.MaxLength = 1000
        Me.txtMapPage.Name = "txtMapPage"
        Me.txtMapPage.Size = New System.Drawing.Size(192, 22)
        Me.txtMapPage.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(16, 124)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(126, 14)
        Me.Label32.TabIndex = 134
        Me.Label32.Text = "Optional Map Page"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(16, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 14)
        Me.Label31.TabIndex = 129
        Me.Label31.Text = "Latitude"
        '
        'chkShowMap
        '
        Me.chkShowMap.AutoSize = True
        Me.chkShowMap.Checked = True
        Me.chkShowMap.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowMap.Location = New System.Drawing.Point(416, 335)
        Me.chkShowMap.Name = "chkShowMap"
        Me.chkShowMap.Size = New System.Drawing.Size(319, 18)
        Me.chkShowMap.TabIndex = 120
        Me.chkShowMap.Text = "AutoFill Latitude and Longitude on Profile save"
        '
        'chkOverrideSystem
        '
        Me.chkOverrideSystem.AutoSize = True
        Me.chkOverrideSystem.Location = New System.Drawing.Point(13, 335)
        Me.chkOverrideSystem.Name = "chkOverrideSystem"
        Me.chkOverrideSystem.Size = New System.Drawing.Size(235, 18)
        Me.chkOverrideSystem.TabIndex = 122
        Me.chkOverrideSystem.Text = "Override System Default Settings"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtDirections)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.txtShortDescr)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.txtProductsAndServices)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.txtHTMLOverride)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.txtKeywords)
        Me.TabPage3.Controls.Add(Me.txtDescr)
        Me.TabPage3.Controls.Add(Me.label13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(818, 568)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Business Description"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(389, 429)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 14)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "Directions"
        '
        'txtDirections
        '
        Me.txtDirections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtDirections.Location = New System.Drawing.Point(393, 450)
        Me.txtDirections.MaxLength = 1000
        Me.txtDirections.MinimumSize = New System.Drawing.Size(363, 50)
        Me.txtDirections.Multiline = True
        Me.txtDirections.Name = "txtDirections"
        Me.txtDirections.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDirections.Size = New System.Drawing.Size(363, 101)
        Me.txtDirections.TabIndex = 105
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label43.Location = New System.Drawing.Point(146, 429)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(144, 14)
        Me.Label43.TabIndex = 104
        Me.Label43.Text = "(Max. 250 characters)"
        '
        'txtShortDescr
        '
        Me.txtShortDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtShortDescr.Location = New System.Drawing.Point(16, 450)
        Me.txtShortDescr.MaxLength = 250
        Me.txtShortDescr.MinimumSize = New System.Drawing.Size(367, 50)
        Me.txtShortDescr.Multiline = True
        Me.txtShortDescr.Name = "txtShortDescr"
        Me.txtShortDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShortDescr.Size = New System.Drawing.Size(367, 101)
        Me.txtShortDescr.TabIndex = 102
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(16, 429)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(115, 14)
        Me.Label41.TabIndex = 103
        Me.Label41.Text = "Short Description"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label44.Location = New System.Drawing.Point(146, 324)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(144, 14)
        Me.Label44.TabIndex = 101
        Me.Label44.Text = "(Max. 500 characters)"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(16, 324)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(119, 14)
        Me.Label42.TabIndex = 99
        Me.Label42.Text = "Products/Services"
        '
        'txtProductsAndServices
        '
        Me.txtProductsAndServices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProductsAndServices.Location = New System.Drawing.Point(16, 343)
        Me.txtProductsAndServices.MaxLength = 500
        Me.txtProductsAndServices.Multiline = True
        Me.txtProductsAndServices.Name = "txtProductsAndServices"
        Me.txtProductsAndServices.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProductsAndServices.Size = New System.Drawing.Size(736, 83)
        Me.txtProductsAndServices.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(16, 221)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(138, 14)
        Me.Label34.TabIndex = 95
        Me.Label34.Text = "HTML Listing Overide"
        '
        'txtHTMLOverride
        '
        Me.txtHTMLOverride.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHTMLOverride.Location = New System.Drawing.Point(16, 240)
        Me.txtHTMLOverride.MaxLength = 1000
        Me.txtHTMLOverride.Multiline = True
        Me.txtHTMLOverride.Name = "txtHTMLOverride"
        Me.txtHTMLOverride.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTMLOverride.Size = New System.Drawing.Size(736, 83)
        Me.txtHTMLOverride.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(16, 116)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(629, 14)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = "Additional Keywords (Keywords entered here are only used for business name field " & _
            "searches only)"
        '
        'txtKeywords
        '
        Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKeywords.Location = New System.Drawing.Point(16, 135)
        Me.txtKeywords.MaxLength = 1000
        Me.txtKeywords.Multiline = True
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKeywords.Size = New System.Drawing.Size(736, 83)
        Me.txtKeywords.TabIndex = 2
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(16, 30)
        Me.txtDescr.MaxLength = 1000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(736, 83)
        Me.txtDescr.TabIndex = 1
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(16, 11)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(172, 14)
        Me.label13.TabIndex = 91
        Me.label13.Text = "Long Business Description"
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'daListingCategory
        '
        Me.daListingCategory.DeleteCommand = Me.SqlDeleteCommand1
        Me.daListingCategory.InsertCommand = Me.SqlInsertCommand1
        Me.daListingCategory.SelectCommand = Me.SqlSelectCommand1
        Me.daListingCategory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ListingCategory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("Category", "Category"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Keywords", "Keywords"), New System.Data.Common.DataColumnMapping("SICCode", "SICCode"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("OtherCode1", "OtherCode1"), New System.Data.Common.DataColumnMapping("OtherCode2", "OtherCode2"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daListingCategory.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Category", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NAICSCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NAICSCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SICCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SICCode", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Category", System.Data.SqlDbType.NVarChar, 254, "Category"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@SICCode", System.Data.SqlDbType.NVarChar, 50, "SICCode"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 50, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@OtherCode1", System.Data.SqlDbType.NVarChar, 50, "OtherCode1"), New System.Data.SqlClient.SqlParameter("@OtherCode2", System.Data.SqlDbType.NVarChar, 50, "OtherCode2"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT CategoryID, Category, Descr, Keywords, SICCode, NAICSCode, OtherCode1, Oth" & _
    "erCode2, DateCreated, DateChanged, ChangedBy FROM ListingCategory"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Category", System.Data.SqlDbType.NVarChar, 254, "Category"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@SICCode", System.Data.SqlDbType.NVarChar, 50, "SICCode"), New System.Data.SqlClient.SqlParameter("@NAICSCode", System.Data.SqlDbType.NVarChar, 50, "NAICSCode"), New System.Data.SqlClient.SqlParameter("@OtherCode1", System.Data.SqlDbType.NVarChar, 50, "OtherCode1"), New System.Data.SqlClient.SqlParameter("@OtherCode2", System.Data.SqlDbType.NVarChar, 50, "OtherCode2"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Category", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NAICSCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NAICSCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OtherCode2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OtherCode2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SICCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SICCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID")})
        '
        'daListingSubCategory
        '
        Me.daListingSubCategory.DeleteCommand = Me.SqlDeleteCommand2
        Me.daListingSubCategory.InsertCommand = Me.SqlInsertCommand2
        Me.daListingSubCategory.SelectCommand = Me.SqlSelectCommand2
        Me.daListingSubCategory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ListingSubCategory", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SubCategoryID", "SubCategoryID"), New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("SubCategory", "SubCategory"), New System.Data.Common.DataColumnMapping("Keywords", "Keywords"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daListingSubCategory.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT SubCategoryID, CategoryID, SubCategory, Keywords, Descr, DateCreated, Dat" & _
    "eChanged, ChangedBy FROM ListingSubCategory"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), New System.Data.SqlClient.SqlParameter("@SubCategory", System.Data.SqlDbType.NVarChar, 254, "SubCategory"), New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 1073741823, "Keywords"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_SubCategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CategoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SubCategory", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubCategory", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@SubCategoryID", System.Data.SqlDbType.Int, 4, "SubCategoryID")})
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
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_U" & _
    "serName OR @Original_UserName IS NULL AND UserName IS NULL)"
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Use" & _
    "rs WHERE (UserNum = @@IDENTITY)"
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
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(8, 68)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(152, 14)
        Me.Label48.TabIndex = 125
        Me.Label48.Text = "Display Related Profile:"
        '
        'ddRelatedProfileOverride
        '
        Me.ddRelatedProfileOverride.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelatedProfileOverride.FormattingEnabled = True
        Me.ddRelatedProfileOverride.Location = New System.Drawing.Point(8, 86)
        Me.ddRelatedProfileOverride.Name = "ddRelatedProfileOverride"
        Me.ddRelatedProfileOverride.Size = New System.Drawing.Size(738, 22)
        Me.ddRelatedProfileOverride.TabIndex = 126
        '
        'frmListingInsert
        '
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(822, 658)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblASF)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmListingInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Listing"
        CType(Me.DsCategoryAndSubCategory1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpProfileOverrides.ResumeLayout(False)
        Me.grpProfileOverrides.PerformLayout()
        Me.grpSystemOverrides.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
