' Designer code for frmListingsMain that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. InitializeComponentBindings: the save command and bindings.
Partial Class frmListingsMain

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtCategoryID = New System.Windows.Forms.TextBox()
        Me.txtSubCategoryID = New System.Windows.Forms.TextBox()
        Me.lblCategoryName = New System.Windows.Forms.Label()
        Me.dsListingPrefix = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.lblEntity = New System.Windows.Forms.Label()
        Me.ddEntity = New System.Windows.Forms.ComboBox()
        Me.lnkPreview = New System.Windows.Forms.LinkLabel()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtShortDescr = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkDefaultAppearance = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdRedirectURLLookUp = New System.Windows.Forms.Button()
        Me.cmdLogoURLLookUp = New System.Windows.Forms.Button()
        Me.txtBusinessLogo = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtURLRedirect = New System.Windows.Forms.TextBox()
        Me.txtListingFontSize = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdFontStyle = New System.Windows.Forms.Button()
        Me.txtListingFontStyle = New System.Windows.Forms.TextBox()
        Me.cmdColorBorder = New System.Windows.Forms.Button()
        Me.cmdColorFont = New System.Windows.Forms.Button()
        Me.cmdColorHighlightBox = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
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
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ddSortPosition = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDirections = New System.Windows.Forms.TextBox()
        Me.txtRep = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtListingNotes = New System.Windows.Forms.TextBox()
        Me.chkOverrideProfile = New System.Windows.Forms.CheckBox()
        Me.grpProfileOverrides = New System.Windows.Forms.GroupBox()
        Me.lnkGetMap = New System.Windows.Forms.LinkLabel()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtDisplayName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.DsListing1 = New Belbenix.dsListing()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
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
        Me.chkShowFax = New System.Windows.Forms.CheckBox()
        Me.chkShowPhone = New System.Windows.Forms.CheckBox()
        Me.chkShowAddress = New System.Windows.Forms.CheckBox()
        Me.chkShowMap = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtHTMLOverride = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.txtProductsAndServices = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.lblListingID = New System.Windows.Forms.Label()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.daListingSubCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.daListingCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.daListings = New System.Data.SqlClient.SqlDataAdapter()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.chkOverrideSystem = New System.Windows.Forms.CheckBox()
        Me.grpSystemOverrides = New System.Windows.Forms.GroupBox()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.DsCategoryPickList1 = New Belbenix.dsCategoryPickList()
        Me.DsSubCategoryPickList1 = New Belbenix.dsSubCategoryPickList()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dteExpires = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblASF = New System.Windows.Forms.Label()
        Me.chkPrimaryListing = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkPrintListing = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkWebListing = New System.Windows.Forms.CheckBox()
        Me.lblSubCategoryName = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ddNavigator = New System.Windows.Forms.ComboBox()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lnkWLLPreview = New System.Windows.Forms.LinkLabel()
        Me.cmdLookUPCategory = New System.Windows.Forms.Button()
        Me.ddRelatedProfileOverride = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daListingSubCategory.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daListingCategory.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daListingCategory.TableMappings.Add("Table", "ListingCategory")
        Me.daListings.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daListings.TableMappings.Add("Table", "Listing")
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUserPickList.TableMappings.Add("Table", "Users")
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        ' the sort positions that GetListingPrefixValues lists (a caption and its listing prefix, read by index)
        '
        Me.DataColumn1.ColumnName = "Column1"
        Me.DataColumn2.ColumnName = "Column2"
        Me.DataTable1.TableName = "Table1"
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.dsListingPrefix.DataSetName = "NewDataSet"
        Me.dsListingPrefix.Tables.Add(Me.DataTable1)
        Me.ddSortPosition.DataSource = Me.dsListingPrefix
        Me.ddSortPosition.DisplayMember = "Table1.Column1"
        Me.ddSortPosition.ValueMember = "Table1.Column2"
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.txtCategoryID.Name = "txtCategoryID"
        pnlLayout.Controls.Add(Me.txtCategoryID)
        Me.txtSubCategoryID.Name = "txtSubCategoryID"
        pnlLayout.Controls.Add(Me.txtSubCategoryID)
        Me.lblCategoryName.Name = "lblCategoryName"
        pnlLayout.Controls.Add(Me.lblCategoryName)
        Me.lblEntity.Name = "lblEntity"
        pnlLayout.Controls.Add(Me.lblEntity)
        Me.ddEntity.Name = "ddEntity"
        pnlLayout.Controls.Add(Me.ddEntity)
        Me.lnkPreview.Name = "lnkPreview"
        pnlLayout.Controls.Add(Me.lnkPreview)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.Label44.Name = "Label44"
        pnlLayout.Controls.Add(Me.Label44)
        Me.Label35.Name = "Label35"
        pnlLayout.Controls.Add(Me.Label35)
        Me.Label43.Name = "Label43"
        pnlLayout.Controls.Add(Me.Label43)
        Me.txtShortDescr.Name = "txtShortDescr"
        pnlLayout.Controls.Add(Me.txtShortDescr)
        Me.Label41.Name = "Label41"
        pnlLayout.Controls.Add(Me.Label41)
        Me.Label39.Name = "Label39"
        pnlLayout.Controls.Add(Me.Label39)
        Me.chkDefaultAppearance.Name = "chkDefaultAppearance"
        pnlLayout.Controls.Add(Me.chkDefaultAppearance)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.cmdRedirectURLLookUp.Name = "cmdRedirectURLLookUp"
        pnlLayout.Controls.Add(Me.cmdRedirectURLLookUp)
        Me.cmdLogoURLLookUp.Name = "cmdLogoURLLookUp"
        pnlLayout.Controls.Add(Me.cmdLogoURLLookUp)
        Me.txtBusinessLogo.Name = "txtBusinessLogo"
        pnlLayout.Controls.Add(Me.txtBusinessLogo)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.txtURLRedirect.Name = "txtURLRedirect"
        pnlLayout.Controls.Add(Me.txtURLRedirect)
        Me.txtListingFontSize.Name = "txtListingFontSize"
        pnlLayout.Controls.Add(Me.txtListingFontSize)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.cmdFontStyle.Name = "cmdFontStyle"
        pnlLayout.Controls.Add(Me.cmdFontStyle)
        Me.txtListingFontStyle.Name = "txtListingFontStyle"
        pnlLayout.Controls.Add(Me.txtListingFontStyle)
        Me.cmdColorBorder.Name = "cmdColorBorder"
        pnlLayout.Controls.Add(Me.cmdColorBorder)
        Me.cmdColorFont.Name = "cmdColorFont"
        pnlLayout.Controls.Add(Me.cmdColorFont)
        Me.cmdColorHighlightBox.Name = "cmdColorHighlightBox"
        pnlLayout.Controls.Add(Me.cmdColorHighlightBox)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.ddListingBorderSize.Name = "ddListingBorderSize"
        pnlLayout.Controls.Add(Me.ddListingBorderSize)
        Me.txtListingBorderColor.Name = "txtListingBorderColor"
        pnlLayout.Controls.Add(Me.txtListingBorderColor)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.txtListingFontColor.Name = "txtListingFontColor"
        pnlLayout.Controls.Add(Me.txtListingFontColor)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.txtHighlightBoxColor.Name = "txtHighlightBoxColor"
        pnlLayout.Controls.Add(Me.txtHighlightBoxColor)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.GroupBox4.Name = "GroupBox4"
        pnlLayout.Controls.Add(Me.GroupBox4)
        Me.Label45.Name = "Label45"
        pnlLayout.Controls.Add(Me.Label45)
        Me.ddDetailsListingType.Name = "ddDetailsListingType"
        pnlLayout.Controls.Add(Me.ddDetailsListingType)
        Me.Label40.Name = "Label40"
        pnlLayout.Controls.Add(Me.Label40)
        Me.ddListingType.Name = "ddListingType"
        pnlLayout.Controls.Add(Me.ddListingType)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.ddSortPosition.Name = "ddSortPosition"
        pnlLayout.Controls.Add(Me.ddSortPosition)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.txtDirections.Name = "txtDirections"
        pnlLayout.Controls.Add(Me.txtDirections)
        Me.txtRep.Name = "txtRep"
        pnlLayout.Controls.Add(Me.txtRep)
        Me.Label38.Name = "Label38"
        pnlLayout.Controls.Add(Me.Label38)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.txtListingNotes.Name = "txtListingNotes"
        pnlLayout.Controls.Add(Me.txtListingNotes)
        Me.chkOverrideProfile.Name = "chkOverrideProfile"
        pnlLayout.Controls.Add(Me.chkOverrideProfile)
        Me.grpProfileOverrides.Name = "grpProfileOverrides"
        pnlLayout.Controls.Add(Me.grpProfileOverrides)
        Me.lnkGetMap.Name = "lnkGetMap"
        pnlLayout.Controls.Add(Me.lnkGetMap)
        Me.txtPhone2.Name = "txtPhone2"
        pnlLayout.Controls.Add(Me.txtPhone2)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtDisplayName.Name = "txtDisplayName"
        pnlLayout.Controls.Add(Me.txtDisplayName)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.txtAddress2.Name = "txtAddress2"
        pnlLayout.Controls.Add(Me.txtAddress2)
        Me.ddState.Name = "ddState"
        pnlLayout.Controls.Add(Me.ddState)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtZipExt.Name = "txtZipExt"
        pnlLayout.Controls.Add(Me.txtZipExt)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.txtFax.Name = "txtFax"
        pnlLayout.Controls.Add(Me.txtFax)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.chkShowEmail.Name = "chkShowEmail"
        pnlLayout.Controls.Add(Me.chkShowEmail)
        Me.chkShowWebsite.Name = "chkShowWebsite"
        pnlLayout.Controls.Add(Me.chkShowWebsite)
        Me.chkShowBusinessDescription.Name = "chkShowBusinessDescription"
        pnlLayout.Controls.Add(Me.chkShowBusinessDescription)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.txtLongitude.Name = "txtLongitude"
        pnlLayout.Controls.Add(Me.txtLongitude)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.txtLatitude.Name = "txtLatitude"
        pnlLayout.Controls.Add(Me.txtLatitude)
        Me.txtMapPage.Name = "txtMapPage"
        pnlLayout.Controls.Add(Me.txtMapPage)
        Me.Label32.Name = "Label32"
        pnlLayout.Controls.Add(Me.Label32)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.chkShowFax.Name = "chkShowFax"
        pnlLayout.Controls.Add(Me.chkShowFax)
        Me.chkShowPhone.Name = "chkShowPhone"
        pnlLayout.Controls.Add(Me.chkShowPhone)
        Me.chkShowAddress.Name = "chkShowAddress"
        pnlLayout.Controls.Add(Me.chkShowAddress)
        Me.chkShowMap.Name = "chkShowMap"
        pnlLayout.Controls.Add(Me.chkShowMap)
        Me.Label34.Name = "Label34"
        pnlLayout.Controls.Add(Me.Label34)
        Me.txtHTMLOverride.Name = "txtHTMLOverride"
        pnlLayout.Controls.Add(Me.txtHTMLOverride)
        Me.Label33.Name = "Label33"
        pnlLayout.Controls.Add(Me.Label33)
        Me.txtKeywords.Name = "txtKeywords"
        pnlLayout.Controls.Add(Me.txtKeywords)
        Me.txtProductsAndServices.Name = "txtProductsAndServices"
        pnlLayout.Controls.Add(Me.txtProductsAndServices)
        Me.label13.Name = "label13"
        pnlLayout.Controls.Add(Me.label13)
        Me.lblListingID.Name = "lblListingID"
        pnlLayout.Controls.Add(Me.lblListingID)
        Me.cmdLast.Name = "cmdLast"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.txtSQLText.Name = "txtSQLText"
        pnlLayout.Controls.Add(Me.txtSQLText)
        Me.cmdNew.Name = "cmdNew"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.chkOverrideSystem.Name = "chkOverrideSystem"
        pnlLayout.Controls.Add(Me.chkOverrideSystem)
        Me.grpSystemOverrides.Name = "grpSystemOverrides"
        pnlLayout.Controls.Add(Me.grpSystemOverrides)
        Me.GroupBox3.Name = "GroupBox3"
        pnlLayout.Controls.Add(Me.GroupBox3)
        Me.dteExpires.Name = "dteExpires"
        pnlLayout.Controls.Add(Me.dteExpires)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.chkExpires.Name = "chkExpires"
        pnlLayout.Controls.Add(Me.chkExpires)
        Me.ddSoldBy.Name = "ddSoldBy"
        pnlLayout.Controls.Add(Me.ddSoldBy)
        Me.chkActive.Name = "chkActive"
        pnlLayout.Controls.Add(Me.chkActive)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.lblASF.Name = "lblASF"
        pnlLayout.Controls.Add(Me.lblASF)
        Me.chkPrimaryListing.Name = "chkPrimaryListing"
        pnlLayout.Controls.Add(Me.chkPrimaryListing)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.chkPrintListing.Name = "chkPrintListing"
        pnlLayout.Controls.Add(Me.chkPrintListing)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.chkWebListing.Name = "chkWebListing"
        pnlLayout.Controls.Add(Me.chkWebListing)
        Me.lblSubCategoryName.Name = "lblSubCategoryName"
        pnlLayout.Controls.Add(Me.lblSubCategoryName)
        Me.ddNavigator.Name = "ddNavigator"
        pnlLayout.Controls.Add(Me.ddNavigator)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.txtAddress1.Name = "txtAddress1"
        pnlLayout.Controls.Add(Me.txtAddress1)
        Me.txtWebsite.Name = "txtWebsite"
        pnlLayout.Controls.Add(Me.txtWebsite)
        Me.txtZip.Name = "txtZip"
        pnlLayout.Controls.Add(Me.txtZip)
        Me.Label37.Name = "Label37"
        pnlLayout.Controls.Add(Me.Label37)
        Me.txtPhone.Name = "txtPhone"
        pnlLayout.Controls.Add(Me.txtPhone)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label36.Name = "Label36"
        pnlLayout.Controls.Add(Me.Label36)
        Me.txtCity.Name = "txtCity"
        pnlLayout.Controls.Add(Me.txtCity)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.txtEmail.Name = "txtEmail"
        pnlLayout.Controls.Add(Me.txtEmail)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.lnkWLLPreview.Name = "lnkWLLPreview"
        pnlLayout.Controls.Add(Me.lnkWLLPreview)
        Me.cmdLookUPCategory.Name = "cmdLookUPCategory"
        pnlLayout.Controls.Add(Me.cmdLookUPCategory)
        Me.ddRelatedProfileOverride.Name = "ddRelatedProfileOverride"
        pnlLayout.Controls.Add(Me.ddRelatedProfileOverride)
        Me.Label42.Name = "Label42"
        pnlLayout.Controls.Add(Me.Label42)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmListingsMain"
        InitializeComponentBindings()
    End Sub

    ''' <summary>
    ''' The save command and data bindings the lost designer code held: the form moves BindingContext(DsListing1,
    ''' "Listing").Position, ends its edit and saves through daListings.Update. Each edit box is bound to the Listing
    ''' column its name and the code tie it to; ddEntity (the code selects it by hand), lblASF and the category name labels
    ''' (filled by hand) and the date picker (NULL dates) stay unbound.
    ''' </summary>
    Private Sub InitializeComponentBindings()
        Me.daListings.UpdateCommand = Me.SqlUpdateCommand12
        Me.SqlUpdateCommand12.CommandText = "UPDATE Listing SET ProfileID = @ProfileID, CategoryID = @CategoryID, SubCategoryID = @SubCategoryID, Descr = @Descr, ShortDescr = @ShortDescr, Active = @Active, PrimaryListing = @PrimaryListing, Website = @Website, Email = @Email, Expires = @Expires, Keywords = @Keywords, WebListing = @WebListing, PrintListing = @PrintListing, Directions = @Directions, Address1 = @Address1, Address2 = @Address2, City = @City, State = @State, Zip = @Zip, ZipExt = @ZipExt, SoldBy = @SoldBy, WebsiteRedirect = @WebsiteRedirect, BusinessLogo = @BusinessLogo, DefaultAppearance = @DefaultAppearance, ColorHighLightBox = @ColorHighLightBox, ColorFont = @ColorFont, ColorBorder = @ColorBorder, BorderSize = @BorderSize, FontStyle = @FontStyle, FontSize = @FontSize, ShowMap = @ShowMap, ShowAddress = @ShowAddress, ShowPhone = @ShowPhone, ShowFax = @ShowFax, ShowBusDescr = @ShowBusDescr, ShowWebsite = @ShowWebsite, ShowEmail = @ShowEmail, Longitude = @Longitude, Latitude = @Latitude, MapURL = @MapURL, ListingNotes = @ListingNotes, HTMLOverride = @HTMLOverride, DisplayName = @DisplayName, Phone = @Phone, Phone2 = @Phone2, Fax = @Fax, Rep = @Rep, OverrideProfileSettings = @OverrideProfileSettings, OverrideSystemPreferences = @OverrideSystemPreferences, ListingTypeID = @ListingTypeID, ProductsAndServices = @ProductsAndServices, DetailsListingTypeID = @DetailsListingTypeID, RelatedProfileIdOverride = @RelatedProfileIdOverride, DateChanged = @DateChanged, ChangedBy = @ChangedBy WHERE (ListingID = @Original_ListingID)"
        Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), _
            New System.Data.SqlClient.SqlParameter("@CategoryID", System.Data.SqlDbType.Int, 4, "CategoryID"), _
            New System.Data.SqlClient.SqlParameter("@SubCategoryID", System.Data.SqlDbType.Int, 4, "SubCategoryID"), _
            New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 2147483647, "Descr"), _
            New System.Data.SqlClient.SqlParameter("@ShortDescr", System.Data.SqlDbType.NVarChar, 2147483647, "ShortDescr"), _
            New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 1, "Active"), _
            New System.Data.SqlClient.SqlParameter("@PrimaryListing", System.Data.SqlDbType.NVarChar, 2147483647, "PrimaryListing"), _
            New System.Data.SqlClient.SqlParameter("@Website", System.Data.SqlDbType.NVarChar, 2147483647, "Website"), _
            New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 2147483647, "Email"), _
            New System.Data.SqlClient.SqlParameter("@Expires", System.Data.SqlDbType.Bit, 1, "Expires"), _
            New System.Data.SqlClient.SqlParameter("@Keywords", System.Data.SqlDbType.NVarChar, 2147483647, "Keywords"), _
            New System.Data.SqlClient.SqlParameter("@WebListing", System.Data.SqlDbType.NVarChar, 2147483647, "WebListing"), _
            New System.Data.SqlClient.SqlParameter("@PrintListing", System.Data.SqlDbType.NVarChar, 2147483647, "PrintListing"), _
            New System.Data.SqlClient.SqlParameter("@Directions", System.Data.SqlDbType.NVarChar, 2147483647, "Directions"), _
            New System.Data.SqlClient.SqlParameter("@Address1", System.Data.SqlDbType.NVarChar, 2147483647, "Address1"), _
            New System.Data.SqlClient.SqlParameter("@Address2", System.Data.SqlDbType.NVarChar, 2147483647, "Address2"), _
            New System.Data.SqlClient.SqlParameter("@City", System.Data.SqlDbType.NVarChar, 2147483647, "City"), _
            New System.Data.SqlClient.SqlParameter("@State", System.Data.SqlDbType.NVarChar, 2147483647, "State"), _
            New System.Data.SqlClient.SqlParameter("@Zip", System.Data.SqlDbType.NVarChar, 2147483647, "Zip"), _
            New System.Data.SqlClient.SqlParameter("@ZipExt", System.Data.SqlDbType.NVarChar, 2147483647, "ZipExt"), _
            New System.Data.SqlClient.SqlParameter("@SoldBy", System.Data.SqlDbType.Int, 4, "SoldBy"), _
            New System.Data.SqlClient.SqlParameter("@WebsiteRedirect", System.Data.SqlDbType.NVarChar, 2147483647, "WebsiteRedirect"), _
            New System.Data.SqlClient.SqlParameter("@BusinessLogo", System.Data.SqlDbType.NVarChar, 2147483647, "BusinessLogo"), _
            New System.Data.SqlClient.SqlParameter("@DefaultAppearance", System.Data.SqlDbType.NVarChar, 2147483647, "DefaultAppearance"), _
            New System.Data.SqlClient.SqlParameter("@ColorHighLightBox", System.Data.SqlDbType.NVarChar, 2147483647, "ColorHighLightBox"), _
            New System.Data.SqlClient.SqlParameter("@ColorFont", System.Data.SqlDbType.NVarChar, 2147483647, "ColorFont"), _
            New System.Data.SqlClient.SqlParameter("@ColorBorder", System.Data.SqlDbType.NVarChar, 2147483647, "ColorBorder"), _
            New System.Data.SqlClient.SqlParameter("@BorderSize", System.Data.SqlDbType.NVarChar, 2147483647, "BorderSize"), _
            New System.Data.SqlClient.SqlParameter("@FontStyle", System.Data.SqlDbType.NVarChar, 2147483647, "FontStyle"), _
            New System.Data.SqlClient.SqlParameter("@FontSize", System.Data.SqlDbType.NVarChar, 2147483647, "FontSize"), _
            New System.Data.SqlClient.SqlParameter("@ShowMap", System.Data.SqlDbType.Bit, 1, "ShowMap"), _
            New System.Data.SqlClient.SqlParameter("@ShowAddress", System.Data.SqlDbType.Bit, 1, "ShowAddress"), _
            New System.Data.SqlClient.SqlParameter("@ShowPhone", System.Data.SqlDbType.Bit, 1, "ShowPhone"), _
            New System.Data.SqlClient.SqlParameter("@ShowFax", System.Data.SqlDbType.Bit, 1, "ShowFax"), _
            New System.Data.SqlClient.SqlParameter("@ShowBusDescr", System.Data.SqlDbType.Bit, 1, "ShowBusDescr"), _
            New System.Data.SqlClient.SqlParameter("@ShowWebsite", System.Data.SqlDbType.Bit, 1, "ShowWebsite"), _
            New System.Data.SqlClient.SqlParameter("@ShowEmail", System.Data.SqlDbType.Bit, 1, "ShowEmail"), _
            New System.Data.SqlClient.SqlParameter("@Longitude", System.Data.SqlDbType.NVarChar, 2147483647, "Longitude"), _
            New System.Data.SqlClient.SqlParameter("@Latitude", System.Data.SqlDbType.NVarChar, 2147483647, "Latitude"), _
            New System.Data.SqlClient.SqlParameter("@MapURL", System.Data.SqlDbType.NVarChar, 2147483647, "MapURL"), _
            New System.Data.SqlClient.SqlParameter("@ListingNotes", System.Data.SqlDbType.NVarChar, 2147483647, "ListingNotes"), _
            New System.Data.SqlClient.SqlParameter("@HTMLOverride", System.Data.SqlDbType.NVarChar, 2147483647, "HTMLOverride"), _
            New System.Data.SqlClient.SqlParameter("@DisplayName", System.Data.SqlDbType.NVarChar, 2147483647, "DisplayName"), _
            New System.Data.SqlClient.SqlParameter("@Phone", System.Data.SqlDbType.NVarChar, 2147483647, "Phone"), _
            New System.Data.SqlClient.SqlParameter("@Phone2", System.Data.SqlDbType.NVarChar, 2147483647, "Phone2"), _
            New System.Data.SqlClient.SqlParameter("@Fax", System.Data.SqlDbType.NVarChar, 2147483647, "Fax"), _
            New System.Data.SqlClient.SqlParameter("@Rep", System.Data.SqlDbType.NVarChar, 2147483647, "Rep"), _
            New System.Data.SqlClient.SqlParameter("@OverrideProfileSettings", System.Data.SqlDbType.NVarChar, 2147483647, "OverrideProfileSettings"), _
            New System.Data.SqlClient.SqlParameter("@OverrideSystemPreferences", System.Data.SqlDbType.NVarChar, 2147483647, "OverrideSystemPreferences"), _
            New System.Data.SqlClient.SqlParameter("@ListingTypeID", System.Data.SqlDbType.Int, 4, "ListingTypeID"), _
            New System.Data.SqlClient.SqlParameter("@ProductsAndServices", System.Data.SqlDbType.NVarChar, 2147483647, "ProductsAndServices"), _
            New System.Data.SqlClient.SqlParameter("@DetailsListingTypeID", System.Data.SqlDbType.Int, 4, "DetailsListingTypeID"), _
            New System.Data.SqlClient.SqlParameter("@RelatedProfileIdOverride", System.Data.SqlDbType.NVarChar, 2147483647, "RelatedProfileIdOverride"), _
            New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), _
            New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 2147483647, "ChangedBy"), _
            New System.Data.SqlClient.SqlParameter("@Original_ListingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ListingID", System.Data.DataRowVersion.Original, Nothing)})
        ' The sold-by list GetUsers fills, as the table itself (Mono's ComboBox resolves no "Table.Column" member on a DataSet).
        Me.ddSoldBy.DataSource = Me.DsUserPickList1.Tables("Users")
        Me.ddSoldBy.DisplayMember = "Username"
        Me.ddSoldBy.ValueMember = "UserNum"
        ' A check box shows a NULL flag unchecked and saves unchecked as False (Mono's binding throws on a NULL bit).
        Me.lblListingID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ListingID", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ProfileID", True))
        Me.txtCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.CategoryID", True))
        Me.txtSubCategoryID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.SubCategoryID", True))
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Descr", True))
        Me.txtShortDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ShortDescr", True))
        Me.chkActive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.Active", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkActive.DataBindings("Checked").DataSourceNullValue = False
        Me.chkPrimaryListing.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.PrimaryListing", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkPrimaryListing.DataBindings("Checked").DataSourceNullValue = False
        Me.txtWebsite.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Website", True))
        Me.txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Email", True))
        Me.chkExpires.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.Expires", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkExpires.DataBindings("Checked").DataSourceNullValue = False
        Me.txtKeywords.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Keywords", True))
        Me.chkWebListing.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.WebListing", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkWebListing.DataBindings("Checked").DataSourceNullValue = False
        Me.chkPrintListing.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.PrintListing", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkPrintListing.DataBindings("Checked").DataSourceNullValue = False
        Me.txtDirections.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Directions", True))
        Me.txtAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Address1", True))
        Me.txtAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Address2", True))
        Me.txtCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.City", True))
        Me.ddState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.State", True))
        Me.txtZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Zip", True))
        Me.txtZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ZipExt", True))
        Me.ddSoldBy.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsListing1, "Listing.SoldBy", True))
        Me.txtURLRedirect.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.WebsiteRedirect", True))
        Me.txtBusinessLogo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.BusinessLogo", True))
        Me.chkDefaultAppearance.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.DefaultAppearance", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkDefaultAppearance.DataBindings("Checked").DataSourceNullValue = False
        Me.txtHighlightBoxColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ColorHighLightBox", True))
        Me.txtListingFontColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ColorFont", True))
        Me.txtListingBorderColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ColorBorder", True))
        Me.ddListingBorderSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.BorderSize", True))
        Me.txtListingFontStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.FontStyle", True))
        Me.txtListingFontSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.FontSize", True))
        Me.chkShowMap.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowMap", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowMap.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowAddress.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowAddress", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowAddress.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowPhone.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowPhone", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowPhone.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowFax.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowFax", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowFax.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowBusinessDescription.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowBusDescr", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowBusinessDescription.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowWebsite.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowWebsite", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowWebsite.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowEmail.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.ShowEmail", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowEmail.DataBindings("Checked").DataSourceNullValue = False
        Me.txtLongitude.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Longitude", True))
        Me.txtLatitude.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Latitude", True))
        Me.txtMapPage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.MapURL", True))
        Me.txtListingNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ListingNotes", True))
        Me.txtHTMLOverride.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.HTMLOverride", True))
        Me.txtDisplayName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.DisplayName", True))
        Me.txtPhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Phone", True))
        Me.txtPhone2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Phone2", True))
        Me.txtFax.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Fax", True))
        Me.txtRep.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.Rep", True))
        Me.chkOverrideProfile.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.OverrideProfileSettings", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkOverrideProfile.DataBindings("Checked").DataSourceNullValue = False
        Me.chkOverrideSystem.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsListing1, "Listing.OverrideSystemPreferences", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkOverrideSystem.DataBindings("Checked").DataSourceNullValue = False
        Me.ddListingType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsListing1, "Listing.ListingTypeID", True))
        Me.txtProductsAndServices.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsListing1, "Listing.ProductsAndServices", True))
        Me.ddDetailsListingType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsListing1, "Listing.DetailsListingTypeID", True))
        Me.ddRelatedProfileOverride.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsListing1, "Listing.RelatedProfileIdOverride", True))
    End Sub

End Class
