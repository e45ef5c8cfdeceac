Imports System.Data.SqlClient
Partial Class frmProfilesMain
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMain))
        Me.lnkProfileID = New System.Windows.Forms.LinkLabel()
        Me.lnkAddMember = New System.Windows.Forms.LinkLabel()
        Me.lnkDropMember = New System.Windows.Forms.LinkLabel()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.DsProfiles1 = New Belbenix.dsProfiles()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookUp = New System.Windows.Forms.Button()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.daCommittees = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.daAffPro = New System.Data.SqlClient.SqlDataAdapter()
        Me.daProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.PictureBoxMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.SqlSelectCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand18 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand37 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.daProfileNotes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlUpdateCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.daMember = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand38 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.daProfileStatus = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand36 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand29 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand28 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand27 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand30 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand31 = New System.Data.SqlClient.SqlCommand()
        Me.DsRelationTypePickList1 = New Belbenix.dsRelationTypePickList()
        Me.SqlInsertCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsMember1 = New Belbenix.dsMember()
        Me.DsAffPro1 = New Belbenix.dsAffPro()
        Me.DsAffiliations1 = New Belbenix.dsAffiliations()
        Me.SqlSelectCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daAffiliations = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.DsProfileNotes1 = New Belbenix.dsProfileNotes()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.DsUserPickList2 = New Belbenix.dsUserPickList()
        Me.DsProfileStatus1 = New Belbenix.dsProfileStatus()
        Me.DsProfileCommittees1 = New Belbenix.dsProfileCommittees()
        Me.daProfileUserCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand13 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsProfileUserCodes1 = New Belbenix.dsProfileUserCodes()
        Me.daProfileInvoices = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.daMemberInfo = New System.Data.SqlClient.SqlDataAdapter()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.scProfileTypeInfo = New System.Windows.Forms.SplitContainer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lnkOutlookContact = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkGetMap = New System.Windows.Forms.LinkLabel()
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkEmail = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblHidetxtOrgInd = New System.Windows.Forms.Label()
        Me.txtOrgCode = New System.Windows.Forms.TextBox()
        Me.gbPhoneInfo = New System.Windows.Forms.GroupBox()
        Me.lnkProfileView = New System.Windows.Forms.LinkLabel()
        Me.txtMobilePhone = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblHidetxtPhoneDefault = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtExt = New System.Windows.Forms.TextBox()
        Me.txtWorkPhone = New System.Windows.Forms.TextBox()
        Me.lblExt = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblWorkPhone = New System.Windows.Forms.Label()
        Me.txtHomePhone = New System.Windows.Forms.TextBox()
        Me.lblPhoneDefault = New System.Windows.Forms.Label()
        Me.lblHomePhone = New System.Windows.Forms.Label()
        Me.rdoHome = New System.Windows.Forms.RadioButton()
        Me.rdoWork = New System.Windows.Forms.RadioButton()
        Me.txtPhoneDefault = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtASF = New System.Windows.Forms.TextBox()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.txtReportName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtZipExt = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.ddState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblDash = New System.Windows.Forms.Label()
        Me.lblZipExt = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.chkVendor = New System.Windows.Forms.CheckBox()
        Me.chkEmployee = New System.Windows.Forms.CheckBox()
        Me.ddProfileType = New System.Windows.Forms.ComboBox()
        Me.lblProfileType = New System.Windows.Forms.Label()
        Me.txtMainOrganization = New System.Windows.Forms.TextBox()
        Me.lblFName = New System.Windows.Forms.Label()
        Me.lblSuffix = New System.Windows.Forms.Label()
        Me.lblLName = New System.Windows.Forms.Label()
        Me.lblMI = New System.Windows.Forms.Label()
        Me.lblPrefix = New System.Windows.Forms.Label()
        Me.lblOrgName = New System.Windows.Forms.Label()
        Me.rdoInd = New System.Windows.Forms.RadioButton()
        Me.rdoOrg = New System.Windows.Forms.RadioButton()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.txtLName = New System.Windows.Forms.TextBox()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.txtOrgName = New System.Windows.Forms.TextBox()
        Me.chkProspect = New System.Windows.Forms.CheckBox()
        Me.chkMember = New System.Windows.Forms.CheckBox()
        Me.ddMemberType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.grpMainContact = New System.Windows.Forms.GroupBox()
        Me.txtMainContact = New System.Windows.Forms.RichTextBox()
        Me.tpHBA = New System.Windows.Forms.TabPage()
        Me.tpProfileType = New System.Windows.Forms.TabPage()
        Me.tpDetails = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddPreferredBillingMethod = New System.Windows.Forms.ComboBox()
        Me.txtExternalId = New System.Windows.Forms.TextBox()
        Me.lblExternalId = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.dteBirthDate = New System.Windows.Forms.DateTimePicker()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ddGender = New System.Windows.Forms.ComboBox()
        Me.txtCustomers = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.chkNoFax = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEmployeesPT = New System.Windows.Forms.TextBox()
        Me.txtEmployeesFT = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSSN = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTaxID = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkBillManually = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ddPreferredMethodOfPayment = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ddCreditRating = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.ddSoldBy = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.dteDateInactive = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkInactive = New System.Windows.Forms.CheckBox()
        Me.grpProfileType = New System.Windows.Forms.GroupBox()
        Me.lblSal6 = New System.Windows.Forms.Label()
        Me.txtSal6 = New System.Windows.Forms.TextBox()
        Me.lblSalInformal = New System.Windows.Forms.Label()
        Me.txtSalInformal = New System.Windows.Forms.TextBox()
        Me.lblSalMailingLabel = New System.Windows.Forms.Label()
        Me.txtSalMailingLabel = New System.Windows.Forms.TextBox()
        Me.lblSal5 = New System.Windows.Forms.Label()
        Me.txtSal5 = New System.Windows.Forms.TextBox()
        Me.lblSal4 = New System.Windows.Forms.Label()
        Me.txtSal4 = New System.Windows.Forms.TextBox()
        Me.lblSalFormal = New System.Windows.Forms.Label()
        Me.txtSalFormal = New System.Windows.Forms.TextBox()
        Me.txtDBA = New System.Windows.Forms.TextBox()
        Me.ddPreferredContact = New System.Windows.Forms.ComboBox()
        Me.tpPhoneNumbers = New System.Windows.Forms.TabPage()
        Me.tpAddresses = New System.Windows.Forms.TabPage()
        Me.tpRelatedProfiles = New System.Windows.Forms.TabPage()
        Me.tpContacts = New System.Windows.Forms.TabPage()
        Me.tpAffiliationCodes = New System.Windows.Forms.TabPage()
        Me.tblAffCodeMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblAffCodeAddRemove = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lblAffCodeTitle = New System.Windows.Forms.Label()
        Me.trvAffCodes = New System.Windows.Forms.TreeView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.trvSelectedAffCodes = New System.Windows.Forms.TreeView()
        Me.tpCommittees = New System.Windows.Forms.TabPage()
        Me.lblCommitteesDisabledOverlay = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.dgCommittees = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn()
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.tpTasks = New System.Windows.Forms.TabPage()
        Me.tpNotes = New System.Windows.Forms.TabPage()
        Me.txtProfileNotes = New System.Windows.Forms.TextBox()
        Me.pnlNotesTop = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSaveNotes = New System.Windows.Forms.Button()
        Me.tpMember = New System.Windows.Forms.TabPage()
        Me.lblMembershipLevel = New System.Windows.Forms.Label()
        Me.cbMembershipLevel = New System.Windows.Forms.ComboBox()
        Me.cmdSaveMemberInfo = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMemberNotes = New System.Windows.Forms.TextBox()
        Me.chkMemberInactive = New System.Windows.Forms.CheckBox()
        Me.ddMemberSource = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dteMemberSince = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tpMemberActivity = New System.Windows.Forms.TabPage()
        Me.tpListings = New System.Windows.Forms.TabPage()
        Me.tpWeb = New System.Windows.Forms.TabPage()
        Me.tpReferrals = New System.Windows.Forms.TabPage()
        Me.tpBilling = New System.Windows.Forms.TabPage()
        Me.tpTransactions = New System.Windows.Forms.TabPage()
        Me.tpEvents = New System.Windows.Forms.TabPage()
        Me.tpCustomInfo = New System.Windows.Forms.TabPage()
        Me.tpEntity = New System.Windows.Forms.TabPage()
        Me.tpCapWiz = New System.Windows.Forms.TabPage()
        Me.tpCivicData = New System.Windows.Forms.TabPage()
        Me.tpCustomURL = New System.Windows.Forms.TabPage()
        Me.tpEmails = New System.Windows.Forms.TabPage()
        Me.tpCertifications = New System.Windows.Forms.TabPage()
        Me.tpProfileBenefits = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.savedLabel = New System.Windows.Forms.Label()
        Me.membershipLevelIndicator = New Belbenix.ucOrgIndMemberIndicator()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fadeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ChangeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ChangeDetectionBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.memberCheckBoxAffCodeSyncBackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.tpVoterVoice = New System.Windows.Forms.TabPage()
        CType(Me.DsProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRelationTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMember1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAffPro1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAffiliations1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileNotes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileStatus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileCommittees1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProfileUserCodes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        CType(Me.scProfileTypeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scProfileTypeInfo.Panel2.SuspendLayout()
        Me.scProfileTypeInfo.SuspendLayout()
        Me.gbPhoneInfo.SuspendLayout()
        Me.grpMainContact.SuspendLayout()
        Me.tpDetails.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpProfileType.SuspendLayout()
        Me.tpAffiliationCodes.SuspendLayout()
        Me.tblAffCodeMain.SuspendLayout()
        Me.tblAffCodeAddRemove.SuspendLayout()
        Me.tpCommittees.SuspendLayout()
        CType(Me.dgCommittees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpNotes.SuspendLayout()
        Me.pnlNotesTop.SuspendLayout()
        Me.tpMember.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnkProfileID
        '
        Me.lnkProfileID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkProfileID.AutoSize = True
        Me.lnkProfileID.Location = New System.Drawing.Point(588, 33)
        Me.lnkProfileID.Name = "lnkProfileID"
        Me.lnkProfileID.Size = New System.Drawing.Size(74, 18)
        Me.lnkProfileID.TabIndex = 32
        Me.lnkProfileID.TabStop = True
        Me.lnkProfileID.Text = "Profile ID"
        '
        'lnkAddMember
        '
        Me.lnkAddMember.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAddMember.AutoSize = True
        Me.lnkAddMember.Location = New System.Drawing.Point(502, 33)
        Me.lnkAddMember.Name = "lnkAddMember"
        Me.lnkAddMember.Size = New System.Drawing.Size(102, 18)
        Me.lnkAddMember.TabIndex = 32
        Me.lnkAddMember.TabStop = True
        Me.lnkAddMember.Text = "Add Member"
        Me.lnkAddMember.Visible = False
        '
        'lnkDropMember
        '
        Me.lnkDropMember.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkDropMember.AutoSize = True
        Me.lnkDropMember.Location = New System.Drawing.Point(493, 33)
        Me.lnkDropMember.Name = "lnkDropMember"
        Me.lnkDropMember.Size = New System.Drawing.Size(110, 18)
        Me.lnkDropMember.TabIndex = 32
        Me.lnkDropMember.TabStop = True
        Me.lnkDropMember.Text = "Drop Member"
        Me.lnkDropMember.Visible = False
        '
        'ddProfileNavigator
        '
        Me.ddProfileNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddProfileNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProfileNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddProfileNavigator.DataSource = Me.DsProfiles1
        Me.ddProfileNavigator.DisplayMember = "Profile.ASF"
        Me.ddProfileNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileNavigator.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddProfileNavigator.FormattingEnabled = True
        Me.ddProfileNavigator.Location = New System.Drawing.Point(241, 4)
        Me.ddProfileNavigator.MaxDropDownItems = 25
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        Me.ddProfileNavigator.Size = New System.Drawing.Size(372, 31)
        Me.ddProfileNavigator.TabIndex = 28
        Me.ddProfileNavigator.ValueMember = "Profile.ProfileId"
        '
        'DsProfiles1
        '
        Me.DsProfiles1.DataSetName = "dsProfiles"
        Me.DsProfiles1.EnforceConstraints = False
        Me.DsProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdNew
        '
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(1, 4)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 20
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(60, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(178, 4)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 25
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLookUp
        '
        Me.cmdLookUp.Location = New System.Drawing.Point(119, 4)
        Me.cmdLookUp.Name = "cmdLookUp"
        Me.cmdLookUp.Size = New System.Drawing.Size(60, 25)
        Me.cmdLookUp.TabIndex = 27
        Me.cmdLookUp.Text = "Search"
        '
        'txtSQLText
        '
        Me.txtSQLText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQLText.BackColor = System.Drawing.SystemColors.Control
        Me.txtSQLText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSQLText.Location = New System.Drawing.Point(405, 3)
        Me.txtSQLText.Name = "txtSQLText"
        Me.txtSQLText.ReadOnly = True
        Me.txtSQLText.Size = New System.Drawing.Size(16, 26)
        Me.txtSQLText.TabIndex = 31
        Me.txtSQLText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSQLText.Visible = False
        '
        'txtProfileID
        '
        Me.txtProfileID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileID.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfileID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsProfiles1, "Profile.ProfileID", True))
        Me.txtProfileID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileID.Location = New System.Drawing.Point(654, 29)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(115, 26)
        Me.txtProfileID.TabIndex = 30
        Me.txtProfileID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProfileName
        '
        Me.lblProfileName.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProfileName.Location = New System.Drawing.Point(668, 37)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(8, 16)
        Me.lblProfileName.TabIndex = 29
        Me.lblProfileName.Visible = False
        '
        'cmdLast
        '
        Me.cmdLast.AccessibleDescription = "Navigates to the Last Record"
        Me.cmdLast.AccessibleName = "Last Record"
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(730, 4)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 26
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.AccessibleDescription = "Navigates to the Next Record"
        Me.cmdNext.AccessibleName = "Next Record"
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(692, 4)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 24
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.AccessibleDescription = "Navigates to the Previous Record"
        Me.cmdPrevious.AccessibleName = "Previous Record"
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(654, 4)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 23
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.AccessibleDescription = "Navigates to the First Record"
        Me.cmdFirst.AccessibleName = "First Record"
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(617, 4)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 21
        Me.cmdFirst.Text = "<<"
        '
        'SqlUpdateCommand4
        '
        Me.SqlUpdateCommand4.CommandText = resources.GetString("SqlUpdateCommand4.CommandText")
        Me.SqlUpdateCommand4.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 254, "AffCode"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), New System.Data.SqlClient.SqlParameter("@Original_AffProID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffProID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AffProID", System.Data.SqlDbType.Int, 4, "AffProID")})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=db01.example;Initial Catalog=SampleCatalog;Persist Secur" &
    "ity Info=True;User ID=SampleUser"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT AffProID, AffCode, ProfileID FROM AffPro"
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        '
        'daCommittees
        '
        Me.daCommittees.SelectCommand = Me.SqlSelectCommand14
        Me.daCommittees.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMember", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("OrgASF", "OrgASF"), New System.Data.Common.DataColumnMapping("CommitteeMemberID", "CommitteeMemberID"), New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("AffCode", "AffCode"), New System.Data.Common.DataColumnMapping("CommitteeType", "CommitteeType"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("OnGoing", "OnGoing"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("Expr3", "Expr3"), New System.Data.Common.DataColumnMapping("Expr4", "Expr4"), New System.Data.Common.DataColumnMapping("Expr5", "Expr5"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("Expr6", "Expr6"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("MeetAddress1", "MeetAddress1"), New System.Data.Common.DataColumnMapping("MeetAddress2", "MeetAddress2"), New System.Data.Common.DataColumnMapping("MeetCity", "MeetCity"), New System.Data.Common.DataColumnMapping("MeetState", "MeetState"), New System.Data.Common.DataColumnMapping("MeetZip", "MeetZip"), New System.Data.Common.DataColumnMapping("MeetZipExt", "MeetZipExt")})})
        '
        'SqlSelectCommand14
        '
        Me.SqlSelectCommand14.CommandText = resources.GetString("SqlSelectCommand14.CommandText")
        Me.SqlSelectCommand14.Connection = Me.SqlConnection1
        '
        'SqlInsertCommand4
        '
        Me.SqlInsertCommand4.CommandText = "INSERT INTO AffPro(AffCode, ProfileID) VALUES (@AffCode, @ProfileID); SELECT Aff" &
    "ProID, AffCode, ProfileID FROM AffPro WHERE (AffProID = @@IDENTITY)"
        Me.SqlInsertCommand4.Connection = Me.SqlConnection1
        Me.SqlInsertCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 254, "AffCode"), New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID")})
        '
        'SqlDeleteCommand4
        '
        Me.SqlDeleteCommand4.CommandText = resources.GetString("SqlDeleteCommand4.CommandText")
        Me.SqlDeleteCommand4.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_AffProID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffProID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daAffPro
        '
        Me.daAffPro.DeleteCommand = Me.SqlDeleteCommand4
        Me.daAffPro.InsertCommand = Me.SqlInsertCommand4
        Me.daAffPro.SelectCommand = Me.SqlSelectCommand4
        Me.daAffPro.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AffPro", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AffProID", "AffProID"), New System.Data.Common.DataColumnMapping("AffCode", "AffCode"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID")})})
        Me.daAffPro.UpdateCommand = Me.SqlUpdateCommand4
        '
        'daProfiles
        '
        Me.daProfiles.DeleteCommand = Me.SqlDeleteCommand1
        Me.daProfiles.InsertCommand = Me.SqlInsertCommand1
        Me.daProfiles.SelectCommand = Me.SqlSelectCommand1
        Me.daProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Profile", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Mi", "Mi"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("PhoneDefault", "PhoneDefault"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("CellPhone", "CellPhone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Website", "Website"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("Prospect", "Prospect"), New System.Data.Common.DataColumnMapping("Employee", "Employee"), New System.Data.Common.DataColumnMapping("Vendor", "Vendor"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("EmployeesFT", "EmployeesFT"), New System.Data.Common.DataColumnMapping("EmployeesPT", "EmployeesPT"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("SicCode", "SicCode"), New System.Data.Common.DataColumnMapping("Referredby", "Referredby"), New System.Data.Common.DataColumnMapping("SalFormal", "SalFormal"), New System.Data.Common.DataColumnMapping("SalInformal", "SalInformal"), New System.Data.Common.DataColumnMapping("SalMailLabel", "SalMailLabel"), New System.Data.Common.DataColumnMapping("Sal4", "Sal4"), New System.Data.Common.DataColumnMapping("Sal5", "Sal5"), New System.Data.Common.DataColumnMapping("Sal6", "Sal6"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("TaxID", "TaxID"), New System.Data.Common.DataColumnMapping("BirthDate", "BirthDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("UC1", "UC1"), New System.Data.Common.DataColumnMapping("UC2", "UC2"), New System.Data.Common.DataColumnMapping("UC3", "UC3"), New System.Data.Common.DataColumnMapping("UC4", "UC4"), New System.Data.Common.DataColumnMapping("UC5", "UC5"), New System.Data.Common.DataColumnMapping("UC6", "UC6"), New System.Data.Common.DataColumnMapping("UC7", "UC7"), New System.Data.Common.DataColumnMapping("UC8", "UC8"), New System.Data.Common.DataColumnMapping("UC9", "UC9"), New System.Data.Common.DataColumnMapping("UC10", "UC10"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("PreferedContact", "PreferedContact"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("CustStatus", "CustStatus"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("PreferredPaymentMethod", "PreferredPaymentMethod"), New System.Data.Common.DataColumnMapping("CreditRating", "CreditRating"), New System.Data.Common.DataColumnMapping("DBA", "DBA"), New System.Data.Common.DataColumnMapping("NoEmail", "NoEmail"), New System.Data.Common.DataColumnMapping("ImageURL", "ImageURL"), New System.Data.Common.DataColumnMapping("NoFax", "NoFax"), New System.Data.Common.DataColumnMapping("InheritAddressFrom", "InheritAddressFrom"), New System.Data.Common.DataColumnMapping("PreferredEmailType", "PreferredEmailType"), New System.Data.Common.DataColumnMapping("InheritPhoneFrom", "InheritPhoneFrom"), New System.Data.Common.DataColumnMapping("NextContactDate", "NextContactDate"), New System.Data.Common.DataColumnMapping("FD_RotateOrder", "FD_RotateOrder"), New System.Data.Common.DataColumnMapping("Customers", "Customers"), New System.Data.Common.DataColumnMapping("EncryptedProfileID", "EncryptedProfileID"), New System.Data.Common.DataColumnMapping("ProfileTypeId", "ProfileTypeId"), New System.Data.Common.DataColumnMapping("ExternalId", "ExternalId"), New System.Data.Common.DataColumnMapping("PreferredBillingMethod", "PreferredBillingMethod"), New System.Data.Common.DataColumnMapping("MembershipLevelId", "MembershipLevelId")})})
        Me.daProfiles.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
