' Designer code for frmNewProfileWizard that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmNewProfileWizard

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstMC_SelectedAffCodes = New System.Windows.Forms.ListBox()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dsNewProfileWizard = New System.Data.DataSet()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.DataColumn83 = New System.Data.DataColumn()
        Me.ddBillingSoldBy = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.DsUserPickList2 = New Belbenix.dsUserPickList()
        Me.DataColumn84 = New System.Data.DataColumn()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.chkProspect = New System.Windows.Forms.CheckBox()
        Me.DataColumn85 = New System.Data.DataColumn()
        Me.cmdMC_Remove = New System.Windows.Forms.Button()
        Me.chkSaveAndAddAnother = New System.Windows.Forms.CheckBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkReminderDate = New System.Windows.Forms.CheckBox()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.dteReminderDate = New System.Windows.Forms.DateTimePicker()
        Me.chkNextContactDate = New System.Windows.Forms.CheckBox()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtExt = New System.Windows.Forms.TextBox()
        Me.lblExt = New System.Windows.Forms.Label()
        Me.txtMobilePhone = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtCon_Descr = New System.Windows.Forms.TextBox()
        Me.DataColumn86 = New DataColumn()
        Me.DataColumn87 = New DataColumn()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.ddActivityType = New System.Windows.Forms.ComboBox()
        Me.dteActivityDate = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkSendEmailToMainContact = New System.Windows.Forms.CheckBox()
        Me.chkWelcomeLetter = New System.Windows.Forms.CheckBox()
        Me.chkOpenProfile = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.tp5 = New System.Windows.Forms.TabPage()
        Me.tp6 = New System.Windows.Forms.TabPage()
        Me.tp7 = New System.Windows.Forms.TabPage()
        Me.tp10 = New System.Windows.Forms.TabPage()
        Me.tp11 = New System.Windows.Forms.TabPage()
        Me.tp4 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmdMainContactLookUp = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.txtLName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLName = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.lblFName = New System.Windows.Forms.Label()
        Me.lblMI = New System.Windows.Forms.Label()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddInvRelationType = New System.Windows.Forms.ComboBox()
        Me.txtMainContactTitle = New System.Windows.Forms.TextBox()
        Me.ddRelationType = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tp12 = New System.Windows.Forms.TabPage()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtWelcomeLetterReport = New System.Windows.Forms.TextBox()
        Me.cmdFileDialog = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.txtBasePrice = New System.Windows.Forms.TextBox()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtOptions = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.chkInvoiceSeparately = New System.Windows.Forms.CheckBox()
        Me.chkTaxable = New System.Windows.Forms.CheckBox()
        Me.txtStartingYear = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtFlatFee = New System.Windows.Forms.TextBox()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtYearlyAmount = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtAmountPerCycle = New System.Windows.Forms.TextBox()
        Me.ddBillingCycle = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ddAnchorMonth = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ddSubCategory = New System.Windows.Forms.ComboBox()
        Me.ddCategory = New System.Windows.Forms.ComboBox()
        Me.tp8 = New System.Windows.Forms.TabPage()
        Me.tp9 = New System.Windows.Forms.TabPage()
        Me.chkDefaultAppearance = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtListingFontSize = New System.Windows.Forms.TextBox()
        Me.cmdFontStyle = New System.Windows.Forms.Button()
        Me.txtListingFontStyle = New System.Windows.Forms.TextBox()
        Me.cmdColorBorder = New System.Windows.Forms.Button()
        Me.cmdColorFont = New System.Windows.Forms.Button()
        Me.cmdColorHighlightBox = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ddListingBorderSize = New System.Windows.Forms.ComboBox()
        Me.txtListingBorderColor = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtListingFontColor = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtHighlightBoxColor = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.daListingSubCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.DsCategoryAndSubCategory1 = New dsCategoryAndSubCategory()
        Me.daListingCategory = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMemberNotes = New System.Windows.Forms.TextBox()
        Me.ddMemberSource = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dteMemberSince = New System.Windows.Forms.DateTimePicker()
        Me.trvAffCodes = New System.Windows.Forms.TreeView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstSelectedAffCodes = New System.Windows.Forms.ListBox()
        Me.lblAffCodeTitle = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        Me.txtMC_ProfileID = New System.Windows.Forms.TextBox()
        Me.txtMC_Email = New System.Windows.Forms.TextBox()
        Me.DataColumn67 = New System.Data.DataColumn()
        Me.DataColumn68 = New System.Data.DataColumn()
        Me.dsAffCodes = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn69 = New System.Data.DataColumn()
        Me.DataColumn70 = New System.Data.DataColumn()
        Me.dsMC_AffCodes = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn71 = New System.Data.DataColumn()
        Me.DataColumn72 = New System.Data.DataColumn()
        Me.DataColumn73 = New System.Data.DataColumn()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.DataColumn74 = New System.Data.DataColumn()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.tp13 = New System.Windows.Forms.TabPage()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.dteContactDate = New System.Windows.Forms.DateTimePicker()
        Me.lblContactType = New System.Windows.Forms.Label()
        Me.lblTalkedWith = New System.Windows.Forms.Label()
        Me.lblContactDate = New System.Windows.Forms.Label()
        Me.ddContactType = New System.Windows.Forms.ComboBox()
        Me.dteNextContactDate = New System.Windows.Forms.DateTimePicker()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.lblContactee = New System.Windows.Forms.Label()
        Me.txtContactee = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.ddTalkedWith = New System.Windows.Forms.ComboBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.DataColumn75 = New System.Data.DataColumn()
        Me.DataColumn76 = New System.Data.DataColumn()
        Me.DataColumn77 = New System.Data.DataColumn()
        Me.DataColumn78 = New System.Data.DataColumn()
        Me.DataColumn79 = New System.Data.DataColumn()
        Me.DataColumn80 = New System.Data.DataColumn()
        Me.DataColumn81 = New System.Data.DataColumn()
        Me.DataColumn82 = New System.Data.DataColumn()
        Me.tp14 = New System.Windows.Forms.TabPage()
        Me.daRelationTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.DsRelationTypes1 = New Belbenix.dsRelationTypes()
        Me.DsInvRelationTypes1 = New Belbenix.dsRelationTypes()
        Me.trvMC_AffCodes = New System.Windows.Forms.TreeView()
        Me.cmdMC_Add = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.lblOrgName = New System.Windows.Forms.Label()
        Me.txtASF = New System.Windows.Forms.TextBox()
        Me.txtReportName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdoProfileIDYes = New System.Windows.Forms.RadioButton()
        Me.rdoProfileIDNo = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.tp1 = New System.Windows.Forms.TabPage()
        Me.tp2 = New System.Windows.Forms.TabPage()
        Me.tp3 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtFairShare = New System.Windows.Forms.TextBox()
        Me.dteDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkBillManually = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ddAnchorDay = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtEndPeriod = New System.Windows.Forms.TextBox()
        Me.txtStartPeriod = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ddAttention = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daUserPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daUserPickList.TableMappings.Add("Table", "Users")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        Me.daListingSubCategory.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.daListingCategory.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.daRelationTypes.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daRelationTypes.TableMappings.Add("Table", "RelationType")
        '
        ' the wizard's own tables: the new profile's row, and the affiliation codes picked for the organization and for
        ' its main contact (cmdAdd_Click, cmdMC_Add_Click and SaveData read ProfileID and AffCode)
        '
        Me.DataTable1.TableName = "NewProfileWizard"
        Me.dsNewProfileWizard.DataSetName = "dsNewProfileWizard"
        Me.dsNewProfileWizard.Tables.Add(Me.DataTable1)
        Me.DataColumn69.ColumnName = "ProfileID"
        Me.DataColumn69.DataType = GetType(Integer)
        Me.DataColumn70.ColumnName = "AffCode"
        Me.DataTable2.TableName = "AffCodes"
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn69, Me.DataColumn70})
        Me.dsAffCodes.DataSetName = "dsAffCodes"
        Me.dsAffCodes.Tables.Add(Me.DataTable2)
        Me.DataColumn71.ColumnName = "ProfileID"
        Me.DataColumn71.DataType = GetType(Integer)
        Me.DataColumn72.ColumnName = "AffCode"
        Me.DataTable3.TableName = "MC_AffCodes"
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn71, Me.DataColumn72})
        Me.dsMC_AffCodes.DataSetName = "dsMC_AffCodes"
        Me.dsMC_AffCodes.Tables.Add(Me.DataTable3)
        ' a new profile has no ID yet: the codes picked are rows of profile 0 until SaveData inserts them
        Me.txtProfileID.Text = "0"
        Me.txtMC_ProfileID.Text = "0"
        ' the picked codes are listed from those tables (cmdRemove_Click and cmdMC_Remove_Click read SelectedValue)
        Me.lstSelectedAffCodes.DataSource = Me.dsAffCodes
        Me.lstSelectedAffCodes.DisplayMember = "AffCodes.AffCode"
        Me.lstSelectedAffCodes.ValueMember = "AffCodes.AffCode"
        Me.lstMC_SelectedAffCodes.DataSource = Me.dsMC_AffCodes
        Me.lstMC_SelectedAffCodes.DisplayMember = "MC_AffCodes.AffCode"
        Me.lstMC_SelectedAffCodes.ValueMember = "MC_AffCodes.AffCode"
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.lstMC_SelectedAffCodes.Name = "lstMC_SelectedAffCodes"
        pnlLayout.Controls.Add(Me.lstMC_SelectedAffCodes)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        ' the user lists, each on its own copy of the users GetUsersDropDownItems fills
        Me.ddAssignedTo.DataSource = Me.DsUserPickList1.Tables("Users")
        Me.ddAssignedTo.DisplayMember = "Username"
        Me.ddAssignedTo.ValueMember = "UserNum"
        pnlLayout.Controls.Add(Me.ddAssignedTo)
        Me.Label76.Name = "Label76"
        pnlLayout.Controls.Add(Me.Label76)
        Me.ddBillingSoldBy.Name = "ddBillingSoldBy"
        pnlLayout.Controls.Add(Me.ddBillingSoldBy)
        Me.Label77.Name = "Label77"
        pnlLayout.Controls.Add(Me.Label77)
        Me.ddSoldBy.Name = "ddSoldBy"
        Me.ddSoldBy.DataSource = Me.DsUserPickList2.Tables("Users")
        Me.ddSoldBy.DisplayMember = "Username"
        Me.ddSoldBy.ValueMember = "UserNum"
        pnlLayout.Controls.Add(Me.ddSoldBy)
        Me.chkProspect.Name = "chkProspect"
        pnlLayout.Controls.Add(Me.chkProspect)
        Me.cmdMC_Remove.Name = "cmdMC_Remove"
        pnlLayout.Controls.Add(Me.cmdMC_Remove)
        Me.chkSaveAndAddAnother.Name = "chkSaveAndAddAnother"
        pnlLayout.Controls.Add(Me.chkSaveAndAddAnother)
        Me.Label78.Name = "Label78"
        pnlLayout.Controls.Add(Me.Label78)
        Me.Label79.Name = "Label79"
        pnlLayout.Controls.Add(Me.Label79)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
        Me.chkReminderDate.Name = "chkReminderDate"
        pnlLayout.Controls.Add(Me.chkReminderDate)
        Me.lblReminderDate.Name = "lblReminderDate"
        pnlLayout.Controls.Add(Me.lblReminderDate)
        Me.dteReminderDate.Name = "dteReminderDate"
        pnlLayout.Controls.Add(Me.dteReminderDate)
        Me.chkNextContactDate.Name = "chkNextContactDate"
        pnlLayout.Controls.Add(Me.chkNextContactDate)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        pnlLayout.Controls.Add(Me.txtWorkPhone)
        Me.txtHomePhone.Name = "txtHomePhone"
        pnlLayout.Controls.Add(Me.txtHomePhone)
        Me.txtFax.Name = "txtFax"
        pnlLayout.Controls.Add(Me.txtFax)
        Me.txtExt.Name = "txtExt"
        pnlLayout.Controls.Add(Me.txtExt)
        Me.lblExt.Name = "lblExt"
        pnlLayout.Controls.Add(Me.lblExt)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        pnlLayout.Controls.Add(Me.txtMobilePhone)
        Me.Label80.Name = "Label80"
        pnlLayout.Controls.Add(Me.Label80)
        Me.txtCon_Descr.Name = "txtCon_Descr"
        pnlLayout.Controls.Add(Me.txtCon_Descr)
        Me.txtReason.Name = "txtReason"
        pnlLayout.Controls.Add(Me.txtReason)
        Me.ddActivityType.Name = "ddActivityType"
        pnlLayout.Controls.Add(Me.ddActivityType)
        Me.dteActivityDate.Name = "dteActivityDate"
        pnlLayout.Controls.Add(Me.dteActivityDate)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.chkSendEmailToMainContact.Name = "chkSendEmailToMainContact"
        pnlLayout.Controls.Add(Me.chkSendEmailToMainContact)
        Me.chkWelcomeLetter.Name = "chkWelcomeLetter"
        pnlLayout.Controls.Add(Me.chkWelcomeLetter)
        Me.chkOpenProfile.Name = "chkOpenProfile"
        pnlLayout.Controls.Add(Me.chkOpenProfile)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.CheckBox1.Name = "CheckBox1"
        pnlLayout.Controls.Add(Me.CheckBox1)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.cmdMainContactLookUp.Name = "cmdMainContactLookUp"
        pnlLayout.Controls.Add(Me.cmdMainContactLookUp)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.txtTitle.Name = "txtTitle"
        pnlLayout.Controls.Add(Me.txtTitle)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.txtSuffix.Name = "txtSuffix"
        pnlLayout.Controls.Add(Me.txtSuffix)
        Me.txtLName.Name = "txtLName"
        pnlLayout.Controls.Add(Me.txtLName)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.lblLName.Name = "lblLName"
        pnlLayout.Controls.Add(Me.lblLName)
        Me.txtPrefix.Name = "txtPrefix"
        pnlLayout.Controls.Add(Me.txtPrefix)
        Me.txtFName.Name = "txtFName"
        pnlLayout.Controls.Add(Me.txtFName)
        Me.txtMI.Name = "txtMI"
        pnlLayout.Controls.Add(Me.txtMI)
        Me.lblFName.Name = "lblFName"
        pnlLayout.Controls.Add(Me.lblFName)
        Me.lblMI.Name = "lblMI"
        pnlLayout.Controls.Add(Me.lblMI)
        Me.lblPrefix.Name = "lblPrefix"
        pnlLayout.Controls.Add(Me.lblPrefix)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.ddInvRelationType.Name = "ddInvRelationType"
        ' the relation types, each list on its own copy of the rows the same query fills
        Me.ddInvRelationType.DataSource = Me.DsInvRelationTypes1.Tables("RelationType")
        Me.ddInvRelationType.DisplayMember = "RelationType"
        Me.ddInvRelationType.ValueMember = "RelationTypeID"
        pnlLayout.Controls.Add(Me.ddInvRelationType)
        Me.txtMainContactTitle.Name = "txtMainContactTitle"
        pnlLayout.Controls.Add(Me.txtMainContactTitle)
        Me.ddRelationType.Name = "ddRelationType"
        Me.ddRelationType.DataSource = Me.DsRelationTypes1.Tables("RelationType")
        Me.ddRelationType.DisplayMember = "RelationType"
        Me.ddRelationType.ValueMember = "RelationTypeID"
        pnlLayout.Controls.Add(Me.ddRelationType)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.Label67.Name = "Label67"
        pnlLayout.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        pnlLayout.Controls.Add(Me.Label68)
        Me.txtWelcomeLetterReport.Name = "txtWelcomeLetterReport"
        pnlLayout.Controls.Add(Me.txtWelcomeLetterReport)
        Me.cmdFileDialog.Name = "cmdFileDialog"
        pnlLayout.Controls.Add(Me.cmdFileDialog)
        Me.Label69.Name = "Label69"
        pnlLayout.Controls.Add(Me.Label69)
        Me.Label70.Name = "Label70"
        pnlLayout.Controls.Add(Me.Label70)
        Me.txtBasePrice.Name = "txtBasePrice"
        pnlLayout.Controls.Add(Me.txtBasePrice)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        pnlLayout.Controls.Add(Me.ddRevenueItem)
        Me.Label51.Name = "Label51"
        pnlLayout.Controls.Add(Me.Label51)
        Me.Label52.Name = "Label52"
        pnlLayout.Controls.Add(Me.Label52)
        Me.Label53.Name = "Label53"
        pnlLayout.Controls.Add(Me.Label53)
        Me.txtOptions.Name = "txtOptions"
        pnlLayout.Controls.Add(Me.txtOptions)
        Me.Label54.Name = "Label54"
        pnlLayout.Controls.Add(Me.Label54)
        Me.Label55.Name = "Label55"
        pnlLayout.Controls.Add(Me.Label55)
        Me.Label56.Name = "Label56"
        pnlLayout.Controls.Add(Me.Label56)
        Me.txtQuantity.Name = "txtQuantity"
        pnlLayout.Controls.Add(Me.txtQuantity)
        Me.chkInvoiceSeparately.Name = "chkInvoiceSeparately"
        pnlLayout.Controls.Add(Me.chkInvoiceSeparately)
        Me.chkTaxable.Name = "chkTaxable"
        pnlLayout.Controls.Add(Me.chkTaxable)
        Me.txtStartingYear.Name = "txtStartingYear"
        pnlLayout.Controls.Add(Me.txtStartingYear)
        Me.Label57.Name = "Label57"
        pnlLayout.Controls.Add(Me.Label57)
        Me.txtFlatFee.Name = "txtFlatFee"
        pnlLayout.Controls.Add(Me.txtFlatFee)
        Me.txtDescr.Name = "txtDescr"
        pnlLayout.Controls.Add(Me.txtDescr)
        Me.txtYearlyAmount.Name = "txtYearlyAmount"
        pnlLayout.Controls.Add(Me.txtYearlyAmount)
        Me.Label58.Name = "Label58"
        pnlLayout.Controls.Add(Me.Label58)
        Me.txtAmountPerCycle.Name = "txtAmountPerCycle"
        pnlLayout.Controls.Add(Me.txtAmountPerCycle)
        Me.ddBillingCycle.Name = "ddBillingCycle"
        pnlLayout.Controls.Add(Me.ddBillingCycle)
        Me.Label59.Name = "Label59"
        pnlLayout.Controls.Add(Me.Label59)
        Me.ddAnchorMonth.Name = "ddAnchorMonth"
        pnlLayout.Controls.Add(Me.ddAnchorMonth)
        Me.Label60.Name = "Label60"
        pnlLayout.Controls.Add(Me.Label60)
        Me.ddSubCategory.Name = "ddSubCategory"
        pnlLayout.Controls.Add(Me.ddSubCategory)
        Me.ddCategory.Name = "ddCategory"
        pnlLayout.Controls.Add(Me.ddCategory)
        Me.chkDefaultAppearance.Name = "chkDefaultAppearance"
        pnlLayout.Controls.Add(Me.chkDefaultAppearance)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.txtListingFontSize.Name = "txtListingFontSize"
        pnlLayout.Controls.Add(Me.txtListingFontSize)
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
        Me.Label61.Name = "Label61"
        pnlLayout.Controls.Add(Me.Label61)
        Me.Label62.Name = "Label62"
        pnlLayout.Controls.Add(Me.Label62)
        Me.Label63.Name = "Label63"
        pnlLayout.Controls.Add(Me.Label63)
        Me.ddListingBorderSize.Name = "ddListingBorderSize"
        pnlLayout.Controls.Add(Me.ddListingBorderSize)
        Me.txtListingBorderColor.Name = "txtListingBorderColor"
        pnlLayout.Controls.Add(Me.txtListingBorderColor)
        Me.Label64.Name = "Label64"
        pnlLayout.Controls.Add(Me.Label64)
        Me.txtListingFontColor.Name = "txtListingFontColor"
        pnlLayout.Controls.Add(Me.txtListingFontColor)
        Me.Label65.Name = "Label65"
        pnlLayout.Controls.Add(Me.Label65)
        Me.txtHighlightBoxColor.Name = "txtHighlightBoxColor"
        pnlLayout.Controls.Add(Me.txtHighlightBoxColor)
        Me.Label66.Name = "Label66"
        pnlLayout.Controls.Add(Me.Label66)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.txtMemberNotes.Name = "txtMemberNotes"
        pnlLayout.Controls.Add(Me.txtMemberNotes)
        Me.ddMemberSource.Name = "ddMemberSource"
        pnlLayout.Controls.Add(Me.ddMemberSource)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.dteMemberSince.Name = "dteMemberSince"
        pnlLayout.Controls.Add(Me.dteMemberSince)
        Me.trvAffCodes.Name = "trvAffCodes"
        pnlLayout.Controls.Add(Me.trvAffCodes)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.cmdRemove.Name = "cmdRemove"
        pnlLayout.Controls.Add(Me.cmdRemove)
        Me.cmdAdd.Name = "cmdAdd"
        pnlLayout.Controls.Add(Me.cmdAdd)
        Me.lstSelectedAffCodes.Name = "lstSelectedAffCodes"
        pnlLayout.Controls.Add(Me.lstSelectedAffCodes)
        Me.lblAffCodeTitle.Name = "lblAffCodeTitle"
        pnlLayout.Controls.Add(Me.lblAffCodeTitle)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtMC_ProfileID.Name = "txtMC_ProfileID"
        pnlLayout.Controls.Add(Me.txtMC_ProfileID)
        Me.txtMC_Email.Name = "txtMC_Email"
        pnlLayout.Controls.Add(Me.txtMC_Email)
        Me.txtPassword.Name = "txtPassword"
        pnlLayout.Controls.Add(Me.txtPassword)
        Me.txtUsername.Name = "txtUsername"
        pnlLayout.Controls.Add(Me.txtUsername)
        Me.Label71.Name = "Label71"
        pnlLayout.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        pnlLayout.Controls.Add(Me.Label72)
        Me.txtSubject.Name = "txtSubject"
        pnlLayout.Controls.Add(Me.txtSubject)
        Me.lblDescr.Name = "lblDescr"
        pnlLayout.Controls.Add(Me.lblDescr)
        Me.dteContactDate.Name = "dteContactDate"
        pnlLayout.Controls.Add(Me.dteContactDate)
        Me.lblContactType.Name = "lblContactType"
        pnlLayout.Controls.Add(Me.lblContactType)
        Me.lblTalkedWith.Name = "lblTalkedWith"
        pnlLayout.Controls.Add(Me.lblTalkedWith)
        Me.lblContactDate.Name = "lblContactDate"
        pnlLayout.Controls.Add(Me.lblContactDate)
        Me.ddContactType.Name = "ddContactType"
        pnlLayout.Controls.Add(Me.ddContactType)
        Me.dteNextContactDate.Name = "dteNextContactDate"
        pnlLayout.Controls.Add(Me.dteNextContactDate)
        Me.Label73.Name = "Label73"
        pnlLayout.Controls.Add(Me.Label73)
        Me.txtHours.Name = "txtHours"
        pnlLayout.Controls.Add(Me.txtHours)
        Me.lblContactee.Name = "lblContactee"
        pnlLayout.Controls.Add(Me.lblContactee)
        Me.txtContactee.Name = "txtContactee"
        pnlLayout.Controls.Add(Me.txtContactee)
        Me.Label74.Name = "Label74"
        pnlLayout.Controls.Add(Me.Label74)
        Me.ddTalkedWith.Name = "ddTalkedWith"
        pnlLayout.Controls.Add(Me.ddTalkedWith)
        Me.Label75.Name = "Label75"
        pnlLayout.Controls.Add(Me.Label75)
        Me.trvMC_AffCodes.Name = "trvMC_AffCodes"
        pnlLayout.Controls.Add(Me.trvMC_AffCodes)
        Me.cmdMC_Add.Name = "cmdMC_Add"
        pnlLayout.Controls.Add(Me.cmdMC_Add)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.cmdFinish.Name = "cmdFinish"
        pnlLayout.Controls.Add(Me.cmdFinish)
        Me.cmdNext.Name = "cmdNext"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdBack.Name = "cmdBack"
        pnlLayout.Controls.Add(Me.cmdBack)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.PictureBox1.Name = "PictureBox1"
        pnlLayout.Controls.Add(Me.PictureBox1)
        Me.txtOrgName.Name = "txtOrgName"
        pnlLayout.Controls.Add(Me.txtOrgName)
        Me.lblOrgName.Name = "lblOrgName"
        pnlLayout.Controls.Add(Me.lblOrgName)
        Me.txtASF.Name = "txtASF"
        pnlLayout.Controls.Add(Me.txtASF)
        Me.txtReportName.Name = "txtReportName"
        pnlLayout.Controls.Add(Me.txtReportName)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.rdoProfileIDYes.Name = "rdoProfileIDYes"
        pnlLayout.Controls.Add(Me.rdoProfileIDYes)
        Me.rdoProfileIDNo.Name = "rdoProfileIDNo"
        pnlLayout.Controls.Add(Me.rdoProfileIDNo)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.txtCounty.Name = "txtCounty"
        pnlLayout.Controls.Add(Me.txtCounty)
        Me.txtCountry.Name = "txtCountry"
        pnlLayout.Controls.Add(Me.txtCountry)
        Me.txtZipExt.Name = "txtZipExt"
        pnlLayout.Controls.Add(Me.txtZipExt)
        Me.txtZip.Name = "txtZip"
        pnlLayout.Controls.Add(Me.txtZip)
        Me.txtCity.Name = "txtCity"
        pnlLayout.Controls.Add(Me.txtCity)
        Me.txtAddress2.Name = "txtAddress2"
        pnlLayout.Controls.Add(Me.txtAddress2)
        Me.txtAddress1.Name = "txtAddress1"
        pnlLayout.Controls.Add(Me.txtAddress1)
        Me.lblCounty.Name = "lblCounty"
        pnlLayout.Controls.Add(Me.lblCounty)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.ddState.Name = "ddState"
        pnlLayout.Controls.Add(Me.ddState)
        Me.lblAddress1.Name = "lblAddress1"
        pnlLayout.Controls.Add(Me.lblAddress1)
        Me.lblAddress2.Name = "lblAddress2"
        pnlLayout.Controls.Add(Me.lblAddress2)
        Me.lblZip.Name = "lblZip"
        pnlLayout.Controls.Add(Me.lblZip)
        Me.lblCity.Name = "lblCity"
        pnlLayout.Controls.Add(Me.lblCity)
        Me.lblZipExt.Name = "lblZipExt"
        pnlLayout.Controls.Add(Me.lblZipExt)
        Me.lblState.Name = "lblState"
        pnlLayout.Controls.Add(Me.lblState)
        Me.txtWebsite.Name = "txtWebsite"
        pnlLayout.Controls.Add(Me.txtWebsite)
        Me.txtEmail.Name = "txtEmail"
        pnlLayout.Controls.Add(Me.txtEmail)
        Me.lblWebsite.Name = "lblWebsite"
        pnlLayout.Controls.Add(Me.lblWebsite)
        Me.lblEmail.Name = "lblEmail"
        pnlLayout.Controls.Add(Me.lblEmail)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label32.Name = "Label32"
        pnlLayout.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        pnlLayout.Controls.Add(Me.Label33)
        Me.Label34.Name = "Label34"
        pnlLayout.Controls.Add(Me.Label34)
        Me.Label35.Name = "Label35"
        pnlLayout.Controls.Add(Me.Label35)
        Me.Label36.Name = "Label36"
        pnlLayout.Controls.Add(Me.Label36)
        Me.Label37.Name = "Label37"
        pnlLayout.Controls.Add(Me.Label37)
        Me.Label38.Name = "Label38"
        pnlLayout.Controls.Add(Me.Label38)
        Me.txtFairShare.Name = "txtFairShare"
        pnlLayout.Controls.Add(Me.txtFairShare)
        Me.dteDateInactive.Name = "dteDateInactive"
        pnlLayout.Controls.Add(Me.dteDateInactive)
        Me.Label39.Name = "Label39"
        pnlLayout.Controls.Add(Me.Label39)
        Me.Label40.Name = "Label40"
        pnlLayout.Controls.Add(Me.Label40)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        pnlLayout.Controls.Add(Me.txtUnitPrice)
        Me.Label41.Name = "Label41"
        pnlLayout.Controls.Add(Me.Label41)
        Me.Label42.Name = "Label42"
        pnlLayout.Controls.Add(Me.Label42)
        Me.Label43.Name = "Label43"
        pnlLayout.Controls.Add(Me.Label43)
        Me.chkBillManually.Name = "chkBillManually"
        pnlLayout.Controls.Add(Me.chkBillManually)
        Me.Label44.Name = "Label44"
        pnlLayout.Controls.Add(Me.Label44)
        Me.ddAnchorDay.Name = "ddAnchorDay"
        pnlLayout.Controls.Add(Me.ddAnchorDay)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.Label45.Name = "Label45"
        pnlLayout.Controls.Add(Me.Label45)
        Me.Label46.Name = "Label46"
        pnlLayout.Controls.Add(Me.Label46)
        Me.txtEndPeriod.Name = "txtEndPeriod"
        pnlLayout.Controls.Add(Me.txtEndPeriod)
        Me.txtStartPeriod.Name = "txtStartPeriod"
        pnlLayout.Controls.Add(Me.txtStartPeriod)
        Me.Label47.Name = "Label47"
        pnlLayout.Controls.Add(Me.Label47)
        Me.Label48.Name = "Label48"
        pnlLayout.Controls.Add(Me.Label48)
        Me.chkInactive.Name = "chkInactive"
        pnlLayout.Controls.Add(Me.chkInactive)
        Me.chkExpires.Name = "chkExpires"
        pnlLayout.Controls.Add(Me.chkExpires)
        Me.dteDateExpires.Name = "dteDateExpires"
        pnlLayout.Controls.Add(Me.dteDateExpires)
        Me.Label49.Name = "Label49"
        pnlLayout.Controls.Add(Me.Label49)
        Me.ddAttention.Name = "ddAttention"
        pnlLayout.Controls.Add(Me.ddAttention)
        Me.Label50.Name = "Label50"
        pnlLayout.Controls.Add(Me.Label50)
        ' the wizard's pages in the order it walks them: SetUpTabControl takes the first and the last
        Me.tp1.Name = "tp1"
        Me.TabControl1.Controls.Add(Me.tp1)
        Me.tp2.Name = "tp2"
        Me.TabControl1.Controls.Add(Me.tp2)
        Me.tp3.Name = "tp3"
        Me.TabControl1.Controls.Add(Me.tp3)
        Me.tp4.Name = "tp4"
        Me.TabControl1.Controls.Add(Me.tp4)
        Me.tp5.Name = "tp5"
        Me.TabControl1.Controls.Add(Me.tp5)
        Me.tp6.Name = "tp6"
        Me.TabControl1.Controls.Add(Me.tp6)
        Me.tp7.Name = "tp7"
        Me.TabControl1.Controls.Add(Me.tp7)
        Me.tp8.Name = "tp8"
        Me.TabControl1.Controls.Add(Me.tp8)
        Me.tp9.Name = "tp9"
        Me.TabControl1.Controls.Add(Me.tp9)
        Me.tp10.Name = "tp10"
        Me.TabControl1.Controls.Add(Me.tp10)
        Me.tp11.Name = "tp11"
        Me.TabControl1.Controls.Add(Me.tp11)
        Me.tp12.Name = "tp12"
        Me.TabControl1.Controls.Add(Me.tp12)
        Me.tp13.Name = "tp13"
        Me.TabControl1.Controls.Add(Me.tp13)
        Me.tp14.Name = "tp14"
        Me.TabControl1.Controls.Add(Me.tp14)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmNewProfileWizard"
    End Sub

End Class
