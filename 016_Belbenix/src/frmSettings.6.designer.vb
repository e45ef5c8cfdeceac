Partial Class frmSettings
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdTaskConfirmBackColor = New System.Windows.Forms.Button()
        Me.cmdTaskConfirmFontColor = New System.Windows.Forms.Button()
        Me.txtTaskConfirmFontColor = New System.Windows.Forms.TextBox()
        Me.DsSettings1 = New Belbenix.dsSettings()
        Me.txtTaskConfirmBackColor = New System.Windows.Forms.TextBox()
        Me.cmdTaskOverdueBackColor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdTaskOverdueFontColor = New System.Windows.Forms.Button()
        Me.txtTaskOverdueFontColor = New System.Windows.Forms.TextBox()
        Me.txtTaskOverdueBackColor = New System.Windows.Forms.TextBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.daSettings = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkSMTPSendLocally = New System.Windows.Forms.CheckBox()
        Me.chkEnableSSL = New System.Windows.Forms.CheckBox()
        Me.chkSMTPUseLocalNetworkCredentials = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdLookUpDirectoryPickUpLocation = New System.Windows.Forms.Button()
        Me.txtSMTPIckupLocation = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddSMTPDeliveryMethod = New System.Windows.Forms.ComboBox()
        Me.dsSMTPDeliveryMethod = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.txtSMTPPOrt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSMTPDomain = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSMTPUsername = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEmailDefault = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chkCardOnFileEnabled = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.dtArbRecoveryTo = New System.Windows.Forms.DateTimePicker()
        Me.lblArbRecoveryTo = New System.Windows.Forms.Label()
        Me.dtArbRecoveryFrom = New System.Windows.Forms.DateTimePicker()
        Me.lblArbRecoveryFrom = New System.Windows.Forms.Label()
        Me.cmdRecoverArb = New System.Windows.Forms.Button()
        Me.txtSilentPostMessage = New System.Windows.Forms.TextBox()
        Me.txtSilentPostURL = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.chkARBEnabled = New System.Windows.Forms.CheckBox()
        Me.chkHideCCNum = New System.Windows.Forms.CheckBox()
        Me.lnkCCGateway = New System.Windows.Forms.LinkLabel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtAuthNetPassword = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtAuthNetTranKey = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtAuthNetUsername = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.grpPayPal = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtpayPalIPAddress = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPayPalUsername = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lnkPayPal = New System.Windows.Forms.LinkLabel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkVisa = New System.Windows.Forms.CheckBox()
        Me.chkDiscover = New System.Windows.Forms.CheckBox()
        Me.chkMasterCard = New System.Windows.Forms.CheckBox()
        Me.chkAmex = New System.Windows.Forms.CheckBox()
        Me.grpTPN = New System.Windows.Forms.GroupBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtTPNPassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTPNEncryptionKey = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lnkTPN = New System.Windows.Forms.LinkLabel()
        Me.txtTPNVendorCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblCardOnFileDisabledOverlay = New System.Windows.Forms.Label()
        Me.lblArbDisabledOverlay = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkprospectProtection = New System.Windows.Forms.CheckBox()
        Me.tpFaxing = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lnkFaxSignUp = New System.Windows.Forms.LinkLabel()
        Me.txtFaxPassword = New System.Windows.Forms.TextBox()
        Me.txtFaxUsername = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.lblAuditTrailDisabledOverlay = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkAuditEventRegistration = New System.Windows.Forms.CheckBox()
        Me.chkAuditAffiliations = New System.Windows.Forms.CheckBox()
        Me.chkAuditBilling = New System.Windows.Forms.CheckBox()
        Me.chkAuditSalesOpportunity = New System.Windows.Forms.CheckBox()
        Me.chkAuditTasks = New System.Windows.Forms.CheckBox()
        Me.chkAuditInvoice = New System.Windows.Forms.CheckBox()
        Me.chkAuditAdjustment = New System.Windows.Forms.CheckBox()
        Me.chkAuditProfile = New System.Windows.Forms.CheckBox()
        Me.chkAuditPayment = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdConnectToQuickBooks = New System.Windows.Forms.Button()
        Me.cmdLookUQBComFile = New System.Windows.Forms.Button()
        Me.txtQBApplicationDirectory = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtQBCompanyFile = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cmbConnectToMicrosoftDynamics = New System.Windows.Forms.Button()
        Me.txtMDGP_ConnectionString = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.lnkViewAccountingPackages = New System.Windows.Forms.LinkLabel()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkRequireApproval = New System.Windows.Forms.CheckBox()
        Me.ddWebControlApprovalRole = New System.Windows.Forms.ComboBox()
        Me.dsUserRoles = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtReceiptSubject = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtReceiptSenderName = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtReceiptSenderEmail = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtAutomaticReceiptMessageText = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cbEnableAutomaticReceipts = New System.Windows.Forms.CheckBox()
        Me.ddCCProcessMethod = New System.Windows.Forms.ComboBox()
        Me.dsCreditCardProcessingMethod = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.lblAnnonymousProfileName = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmdLookUpAnnonymousProfileID = New System.Windows.Forms.Button()
        Me.txtAnnonymousProfileID = New System.Windows.Forms.TextBox()
        Me.tpExactTarget = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tpConstantContact = New System.Windows.Forms.TabPage()
        Me.grpConstantContact = New System.Windows.Forms.GroupBox()
        Me.txtConstantContact_Password = New System.Windows.Forms.TextBox()
        Me.txtConstantContact_Username = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tpExactTarget2 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtETEntityID = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtETFTPPassword = New System.Windows.Forms.TextBox()
        Me.txtETFTPUsername = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtETPassword = New System.Windows.Forms.TextBox()
        Me.txtETUsername = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tpInformz = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbInformzSyncAllMainContacts = New System.Windows.Forms.CheckBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.ddInformzContactType = New System.Windows.Forms.ComboBox()
        Me.txtInformzUsername = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.btnAddInformzAffCode = New System.Windows.Forms.Button()
        Me.txtInformzPassword = New System.Windows.Forms.TextBox()
        Me.lstInformzAffCodes = New System.Windows.Forms.ListBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtInformzBrandId = New System.Windows.Forms.TextBox()
        Me.ddInformzAffCodes = New System.Windows.Forms.ComboBox()
        Me.cbInformzSyncRelatedProfiles = New System.Windows.Forms.CheckBox()
        Me.tpMailChimp = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtMailChimpAutoSyncNotifyEmail = New System.Windows.Forms.TextBox()
        Me.chkMailChimpNightlySync = New System.Windows.Forms.CheckBox()
        Me.chkMailChimpSyncMainContacts = New System.Windows.Forms.CheckBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ddMailChimpContactType = New System.Windows.Forms.ComboBox()
        Me.txtMailChimpUsername = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.btnAddMailChimpAffCode = New System.Windows.Forms.Button()
        Me.txtMailChimpAPIKey = New System.Windows.Forms.TextBox()
        Me.lstMailChimpAffCodes = New System.Windows.Forms.ListBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.ddMailChimpAffCodes = New System.Windows.Forms.ComboBox()
        Me.chkMailChimpSyncRelComProfiles = New System.Windows.Forms.CheckBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmdDeleteHTMLTemplate = New System.Windows.Forms.Button()
        Me.cmdSaveHTMLTemplate = New System.Windows.Forms.Button()
        Me.cmdNewHTMLTemplate = New System.Windows.Forms.Button()
        Me.txtHTMLTemplateID = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ddHTMLTemplateUser = New System.Windows.Forms.ComboBox()
        Me.DsUsers1 = New Belbenix.dsUsers()
        Me.ddHTMLTemplates = New System.Windows.Forms.ComboBox()
        Me.dsHTMLTemplates = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.txtHTMLTemplateHTML = New System.Windows.Forms.TextBox()
        Me.txtHTMLTemplateTitle = New System.Windows.Forms.TextBox()
        Me.tpSocialNetwork = New System.Windows.Forms.TabPage()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ddAffinity_ContentTypeID = New System.Windows.Forms.ComboBox()
        Me.dsContentTypes = New System.Data.DataSet()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ddAffinity_AffCodeTypeID = New System.Windows.Forms.ComboBox()
        Me.dsAffCodeTypes = New System.Data.DataSet()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.cmdSaveDashboardSettings = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ddDashboardSettingsUsers = New System.Windows.Forms.ComboBox()
        Me.DsUsers2 = New Belbenix.dsUsers()
        Me.grpReferralSummaryExecutiveDashboard = New System.Windows.Forms.GroupBox()
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtReferralSummaryExecutiveDashboardRefreshRate = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtReferralSummaryExecutiveDashboardTopN = New System.Windows.Forms.TextBox()
        Me.txtReferralSummaryExecutiveDashboardTitle = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.chkShowReferralSummaryExecutiveDashboard = New System.Windows.Forms.CheckBox()
        Me.grpMembershipExecutiveSummary = New System.Windows.Forms.GroupBox()
        Me.txtMembershipExecutiveSummaryOthersLbel = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup5Label = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup4label = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup3Label = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup2Label = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup5Value = New System.Windows.Forms.TextBox()
        Me.txtMembershipExecutiveSummaryGroup4Value = New System.Windows.Forms.TextBox()
        Me.txtMembershipExecutiveSummarygroup3Value = New System.Windows.Forms.TextBox()
        Me.txtMembershipExecutiveSummaryGroup2Value = New System.Windows.Forms.TextBox()
        Me.txtMembershipExecutiveSummaryGroup1Label = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryGroup1Value = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtMembershipExecutiveSummaryTitle = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkShowMembershipExecutiveDashboard = New System.Windows.Forms.CheckBox()
        Me.tpCapWiz = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtCapWizClientID = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtCapWizPassword = New System.Windows.Forms.TextBox()
        Me.txtCapWizUsername = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.chkIncludeSPStartDateAndDueDate = New System.Windows.Forms.CheckBox()
        Me.dteTransactionLockOutDate = New System.Windows.Forms.DateTimePicker()
        Me.chkCashBasisPost = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.dteLockOutTransactionDates = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkDisableSEORedirects = New System.Windows.Forms.CheckBox()
        Me.lblEmailDisabledOverlay = New System.Windows.Forms.Label()
        Me.lblHtmlTemplateDisabledOverlay = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtAnnonymousProfileReturn = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEmailProvidersDisabledOverlay = New System.Windows.Forms.Label()
        Me.lblSalesDisabledOverlay = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsSettings1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.dsSMTPDeliveryMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.grpPayPal.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grpTPN.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpFaxing.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dsUserRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dsCreditCardProcessingMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpExactTarget.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tpConstantContact.SuspendLayout()
        Me.grpConstantContact.SuspendLayout()
        Me.tpExactTarget2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.tpInformz.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpMailChimp.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsHTMLTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSocialNetwork.SuspendLayout()
        CType(Me.dsContentTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAffCodeTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        CType(Me.DsUsers2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReferralSummaryExecutiveDashboard.SuspendLayout()
        Me.grpMembershipExecutiveSummary.SuspendLayout()
        Me.tpCapWiz.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdTaskConfirmBackColor)
        Me.GroupBox1.Controls.Add(Me.cmdTaskConfirmFontColor)
        Me.GroupBox1.Controls.Add(Me.txtTaskConfirmFontColor)
        Me.GroupBox1.Controls.Add(Me.txtTaskConfirmBackColor)
        Me.GroupBox1.Controls.Add(Me.cmdTaskOverdueBackColor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdTaskOverdueFontColor)
        Me.GroupBox1.Controls.Add(Me.txtTaskOverdueFontColor)
        Me.GroupBox1.Controls.Add(Me.txtTaskOverdueBackColor)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(504, 144)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Task Settings"
        '
        'cmdTaskConfirmBackColor
        '
        Me.cmdTaskConfirmBackColor.Location = New System.Drawing.Point(440, 104)
        Me.cmdTaskConfirmBackColor.Name = "cmdTaskConfirmBackColor"
        Me.cmdTaskConfirmBackColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdTaskConfirmBackColor.TabIndex = 23
        Me.cmdTaskConfirmBackColor.Text = "..."
        '
        'cmdTaskConfirmFontColor
        '
        Me.cmdTaskConfirmFontColor.Location = New System.Drawing.Point(440, 80)
        Me.cmdTaskConfirmFontColor.Name = "cmdTaskConfirmFontColor"
        Me.cmdTaskConfirmFontColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdTaskConfirmFontColor.TabIndex = 21
        Me.cmdTaskConfirmFontColor.Text = "..."
        '
        'txtTaskConfirmFontColor
        '
        Me.txtTaskConfirmFontColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TaskMustConfirmFontColor", True))
        Me.txtTaskConfirmFontColor.Location = New System.Drawing.Point(344, 80)
        Me.txtTaskConfirmFontColor.Name = "txtTaskConfirmFontColor"
        Me.txtTaskConfirmFontColor.Size = New System.Drawing.Size(96, 22)
        Me.txtTaskConfirmFontColor.TabIndex = 2
        '
        'DsSettings1
        '
        Me.DsSettings1.DataSetName = "dsSettings"
        Me.DsSettings1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSettings1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtTaskConfirmBackColor
        '
        Me.txtTaskConfirmBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TaskMustConfirmBackColor", True))
        Me.txtTaskConfirmBackColor.Location = New System.Drawing.Point(344, 104)
        Me.txtTaskConfirmBackColor.Name = "txtTaskConfirmBackColor"
        Me.txtTaskConfirmBackColor.Size = New System.Drawing.Size(96, 22)
        Me.txtTaskConfirmBackColor.TabIndex = 3
        '
        'cmdTaskOverdueBackColor
        '
        Me.cmdTaskOverdueBackColor.Location = New System.Drawing.Point(440, 56)
        Me.cmdTaskOverdueBackColor.Name = "cmdTaskOverdueBackColor"
        Me.cmdTaskOverdueBackColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdTaskOverdueBackColor.TabIndex = 19
        Me.cmdTaskOverdueBackColor.Text = "..."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Task that must be confirmed back color"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Task that must be confirmed font color"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Overdue task back color"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Overdue task font color"
        '
        'cmdTaskOverdueFontColor
        '
        Me.cmdTaskOverdueFontColor.Location = New System.Drawing.Point(440, 32)
        Me.cmdTaskOverdueFontColor.Name = "cmdTaskOverdueFontColor"
        Me.cmdTaskOverdueFontColor.Size = New System.Drawing.Size(32, 23)
        Me.cmdTaskOverdueFontColor.TabIndex = 17
        Me.cmdTaskOverdueFontColor.Text = "..."
        '
        'txtTaskOverdueFontColor
        '
        Me.txtTaskOverdueFontColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TaskOverDueFontColor", True))
        Me.txtTaskOverdueFontColor.Location = New System.Drawing.Point(344, 32)
        Me.txtTaskOverdueFontColor.Name = "txtTaskOverdueFontColor"
        Me.txtTaskOverdueFontColor.Size = New System.Drawing.Size(96, 22)
        Me.txtTaskOverdueFontColor.TabIndex = 0
        '
        'txtTaskOverdueBackColor
        '
        Me.txtTaskOverdueBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.TaskOverDueBackColor", True))
        Me.txtTaskOverdueBackColor.Location = New System.Drawing.Point(344, 56)
        Me.txtTaskOverdueBackColor.Name = "txtTaskOverdueBackColor"
        Me.txtTaskOverdueBackColor.Size = New System.Drawing.Size(96, 22)
        Me.txtTaskOverdueBackColor.TabIndex = 1
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.Red
        Me.ColorDialog1.ShowHelp = True
        Me.ColorDialog1.SolidColorOnly = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(4, 592)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Location = New System.Drawing.Point(132, 592)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(120, 23)
        Me.cmdDone.TabIndex = 2
        Me.cmdDone.Text = "Done"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(344, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Atlas Settings"
        '
        'daSettings
        '
        Me.daSettings.DeleteCommand = Me.SqlDeleteCommand1
        Me.daSettings.InsertCommand = Me.SqlInsertCommand1
        Me.daSettings.SelectCommand = Me.SqlSelectCommand1
        Me.daSettings.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Settings", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("TaskOverDueFontColor", "TaskOverDueFontColor"), New System.Data.Common.DataColumnMapping("TaskOverDueBackColor", "TaskOverDueBackColor"), New System.Data.Common.DataColumnMapping("TaskMustConfirmFontColor", "TaskMustConfirmFontColor"), New System.Data.Common.DataColumnMapping("TaskMustConfirmBackColor", "TaskMustConfirmBackColor"), New System.Data.Common.DataColumnMapping("Fax_Username", "Fax_Username"), New System.Data.Common.DataColumnMapping("Fax_Password", "Fax_Password"), New System.Data.Common.DataColumnMapping("Revenue_DefaultInvoiceReportPath_Menu", "Revenue_DefaultInvoiceReportPath_Menu"), New System.Data.Common.DataColumnMapping("Revenue_DefaultInvoiceReportPath_Browser", "Revenue_DefaultInvoiceReportPath_Browser"), New System.Data.Common.DataColumnMapping("Revenue_DefaultStatementPath_Tran", "Revenue_DefaultStatementPath_Tran"), New System.Data.Common.DataColumnMapping("Revenue_DefaultStatementPath_Menu", "Revenue_DefaultStatementPath_Menu"), New System.Data.Common.DataColumnMapping("Sales_ProspectProtection", "Sales_ProspectProtection"), New System.Data.Common.DataColumnMapping("TPN_VendorCode", "TPN_VendorCode"), New System.Data.Common.DataColumnMapping("TPN_Password", "TPN_Password"), New System.Data.Common.DataColumnMapping("TPN_EncryptionKey", "TPN_EncryptionKey"), New System.Data.Common.DataColumnMapping("CC_AcceptMC", "CC_AcceptMC"), New System.Data.Common.DataColumnMapping("CC_AcceptVisa", "CC_AcceptVisa"), New System.Data.Common.DataColumnMapping("CC_AcceptDisc", "CC_AcceptDisc"), New System.Data.Common.DataColumnMapping("CC_AcceptAmex", "CC_AcceptAmex"), New System.Data.Common.DataColumnMapping("Event_CommunityRequestEmail", "Event_CommunityRequestEmail"), New System.Data.Common.DataColumnMapping("COM_DefaultHTMLMessage", "COM_DefaultHTMLMessage"), New System.Data.Common.DataColumnMapping("COM_SMTPServer", "COM_SMTPServer"), New System.Data.Common.DataColumnMapping("COM_SMTPUsername", "COM_SMTPUsername"), New System.Data.Common.DataColumnMapping("COM_SMTPPassword", "COM_SMTPPassword"), New System.Data.Common.DataColumnMapping("COM_SMTPDomain", "COM_SMTPDomain"), New System.Data.Common.DataColumnMapping("COM_SMTPPort", "COM_SMTPPort"), New System.Data.Common.DataColumnMapping("COM_SMTPDeliveryMethod", "COM_SMTPDeliveryMethod"), New System.Data.Common.DataColumnMapping("COM_SMTPPickUpLocation", "COM_SMTPPickUpLocation"), New System.Data.Common.DataColumnMapping("COM_SMTPUseWindowsUserCredentials", "COM_SMTPUseWindowsUserCredentials"), New System.Data.Common.DataColumnMapping("COM_SMTPEnableSSL", "COM_SMTPEnableSSL"), New System.Data.Common.DataColumnMapping("COM_SMTPTimeout", "COM_SMTPTimeout"), New System.Data.Common.DataColumnMapping("COM_SMTPSendLocally", "COM_SMTPSendLocally"), New System.Data.Common.DataColumnMapping("AUDIT_Profile", "AUDIT_Profile"), New System.Data.Common.DataColumnMapping("AUDIT_Billing", "AUDIT_Billing"), New System.Data.Common.DataColumnMapping("AUDIT_Invoice", "AUDIT_Invoice"), New System.Data.Common.DataColumnMapping("AUDIT_Payment", "AUDIT_Payment"), New System.Data.Common.DataColumnMapping("AUDIT_Adjustment", "AUDIT_Adjustment"), New System.Data.Common.DataColumnMapping("AUDIT_SalesOpportunity", "AUDIT_SalesOpportunity"), New System.Data.Common.DataColumnMapping("AUDIT_Tasks", "AUDIT_Tasks"), New System.Data.Common.DataColumnMapping("AUDIT_Affiliation", "AUDIT_Affiliation"), New System.Data.Common.DataColumnMapping("QB_ApplicationDirectory", "QB_ApplicationDirectory"), New System.Data.Common.DataColumnMapping("QB_CompanyFile", "QB_CompanyFile"), New System.Data.Common.DataColumnMapping("PayPal_Username", "PayPal_Username"), New System.Data.Common.DataColumnMapping("PayPal_IPAddress", "PayPal_IPAddress"), New System.Data.Common.DataColumnMapping("WebContent_ApprovalRole", "WebContent_ApprovalRole"), New System.Data.Common.DataColumnMapping("WebContent_RequireApproval", "WebContent_RequireApproval"), New System.Data.Common.DataColumnMapping("Revenue_AnnonymousProfileID", "Revenue_AnnonymousProfileID"), New System.Data.Common.DataColumnMapping("Revenue_DefaultPaymentTypeID", "Revenue_DefaultPaymentTypeID"), New System.Data.Common.DataColumnMapping("Revenue_CCProcessMethod", "Revenue_CCProcessMethod"), New System.Data.Common.DataColumnMapping("ET_Username", "ET_Username"), New System.Data.Common.DataColumnMapping("ET_Password", "ET_Password"), New System.Data.Common.DataColumnMapping("ET_EntityID", "ET_EntityID"), New System.Data.Common.DataColumnMapping("ET_FTPUsername", "ET_FTPUsername"), New System.Data.Common.DataColumnMapping("ET_FTPPassword", "ET_FTPPassword"), New System.Data.Common.DataColumnMapping("AFFINITY_AffCodeTypeID", "AFFINITY_AffCodeTypeID"), New System.Data.Common.DataColumnMapping("Affinity_ContentTypeID", "Affinity_ContentTypeID"), New System.Data.Common.DataColumnMapping("CapWiz_Username", "CapWiz_Username"), New System.Data.Common.DataColumnMapping("CapWiz_Password", "CapWiz_Password"), New System.Data.Common.DataColumnMapping("CapWiz_ClientID", "CapWiz_ClientID"), New System.Data.Common.DataColumnMapping("AuthNet_Username", "AuthNet_Username"), New System.Data.Common.DataColumnMapping("AuthNet_Password", "AuthNet_Password"), New System.Data.Common.DataColumnMapping("AuthNet_TranKey", "AuthNet_TranKey"), New System.Data.Common.DataColumnMapping("MDGP_ConnectionString", "MDGP_ConnectionString"), New System.Data.Common.DataColumnMapping("ZIP_EnableLookup", "ZIP_EnableLookup"), New System.Data.Common.DataColumnMapping("Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", "Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions"), New System.Data.Common.DataColumnMapping("Revenue_LockOutTransactionDates", "Revenue_LockOutTransactionDates"), New System.Data.Common.DataColumnMapping("Revenue_TransactionLockOutDate", "Revenue_TransactionLockOutDate"), New System.Data.Common.DataColumnMapping("Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut", "Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut")})})
        Me.daSettings.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
