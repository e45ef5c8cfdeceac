' Designer code for frmWebPreferences that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository. The SQL of the adapters the form fills and saves
' (daGeneralStyle, daEventListStyle, daEventCalendarStyle, daWebSettings, daWebMenuStyle) is written from the typed
' data sets' columns and the table's identity key.
Partial Class frmWebPreferences

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ComboBox66 = New System.Windows.Forms.ComboBox()
        Me.ComboBox67 = New System.Windows.Forms.ComboBox()
        Me.ComboBox68 = New System.Windows.Forms.ComboBox()
        Me.ddECSTodayFontFamily = New System.Windows.Forms.ComboBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.ComboBox70 = New System.Windows.Forms.ComboBox()
        Me.ComboBox71 = New System.Windows.Forms.ComboBox()
        Me.ComboBox72 = New System.Windows.Forms.ComboBox()
        Me.ComboBox73 = New System.Windows.Forms.ComboBox()
        Me.ComboBox74 = New System.Windows.Forms.ComboBox()
        Me.ComboBox75 = New System.Windows.Forms.ComboBox()
        Me.ComboBox76 = New System.Windows.Forms.ComboBox()
        Me.ComboBox77 = New System.Windows.Forms.ComboBox()
        Me.ComboBox78 = New System.Windows.Forms.ComboBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.ComboBox80 = New System.Windows.Forms.ComboBox()
        Me.ComboBox81 = New System.Windows.Forms.ComboBox()
        Me.ComboBox82 = New System.Windows.Forms.ComboBox()
        Me.ComboBox83 = New System.Windows.Forms.ComboBox()
        Me.ComboBox84 = New System.Windows.Forms.ComboBox()
        Me.ComboBox85 = New System.Windows.Forms.ComboBox()
        Me.ComboBox86 = New System.Windows.Forms.ComboBox()
        Me.ComboBox87 = New System.Windows.Forms.ComboBox()
        Me.ComboBox88 = New System.Windows.Forms.ComboBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.ComboBox90 = New System.Windows.Forms.ComboBox()
        Me.ComboBox91 = New System.Windows.Forms.ComboBox()
        Me.ComboBox92 = New System.Windows.Forms.ComboBox()
        Me.ComboBox93 = New System.Windows.Forms.ComboBox()
        Me.ComboBox94 = New System.Windows.Forms.ComboBox()
        Me.ComboBox95 = New System.Windows.Forms.ComboBox()
        Me.ComboBox96 = New System.Windows.Forms.ComboBox()
        Me.ComboBox97 = New System.Windows.Forms.ComboBox()
        Me.ComboBox98 = New System.Windows.Forms.ComboBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.ComboBox40 = New System.Windows.Forms.ComboBox()
        Me.ComboBox41 = New System.Windows.Forms.ComboBox()
        Me.ComboBox42 = New System.Windows.Forms.ComboBox()
        Me.ComboBox43 = New System.Windows.Forms.ComboBox()
        Me.ComboBox44 = New System.Windows.Forms.ComboBox()
        Me.ComboBox45 = New System.Windows.Forms.ComboBox()
        Me.ComboBox46 = New System.Windows.Forms.ComboBox()
        Me.ComboBox47 = New System.Windows.Forms.ComboBox()
        Me.ComboBox48 = New System.Windows.Forms.ComboBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.ComboBox50 = New System.Windows.Forms.ComboBox()
        Me.ComboBox51 = New System.Windows.Forms.ComboBox()
        Me.ComboBox52 = New System.Windows.Forms.ComboBox()
        Me.ComboBox53 = New System.Windows.Forms.ComboBox()
        Me.ComboBox54 = New System.Windows.Forms.ComboBox()
        Me.ComboBox55 = New System.Windows.Forms.ComboBox()
        Me.ComboBox56 = New System.Windows.Forms.ComboBox()
        Me.ComboBox57 = New System.Windows.Forms.ComboBox()
        Me.ComboBox58 = New System.Windows.Forms.ComboBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.ComboBox60 = New System.Windows.Forms.ComboBox()
        Me.ComboBox61 = New System.Windows.Forms.ComboBox()
        Me.ComboBox62 = New System.Windows.Forms.ComboBox()
        Me.ComboBox63 = New System.Windows.Forms.ComboBox()
        Me.ComboBox64 = New System.Windows.Forms.ComboBox()
        Me.ComboBox65 = New System.Windows.Forms.ComboBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.ddMessageFont = New System.Windows.Forms.ComboBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.txtEmailFooter = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.txtBorderWidth = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.txtGenericAdBanner = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.chkShowURL = New System.Windows.Forms.CheckBox()
        Me.chkShowAllReps = New System.Windows.Forms.CheckBox()
        Me.chkShowRepPersonalEmail = New System.Windows.Forms.CheckBox()
        Me.chkShowEmail = New System.Windows.Forms.CheckBox()
        Me.chkShowFax = New System.Windows.Forms.CheckBox()
        Me.chkShowMessage = New System.Windows.Forms.CheckBox()
        Me.chkShowMapLink = New System.Windows.Forms.CheckBox()
        Me.chkShowAllCategories = New System.Windows.Forms.CheckBox()
        Me.chkShowMainContact = New System.Windows.Forms.CheckBox()
        Me.chkRotateMembers = New System.Windows.Forms.CheckBox()
        Me.chkShowPhone2 = New System.Windows.Forms.CheckBox()
        Me.chkShowMemberSince = New System.Windows.Forms.CheckBox()
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage21 = New System.Windows.Forms.TabPage()
        Me.TabPage22 = New System.Windows.Forms.TabPage()
        Me.TabPage23 = New System.Windows.Forms.TabPage()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.txtAdminEmail = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.txtDaysToStoreLoginCookie = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.txtBadMemberLogoURL = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.txtGoodMemberLogoURL = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.txtPay = New System.Windows.Forms.TextBox()
        Me.chkEnableWhosWho = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.chkEnableNews = New System.Windows.Forms.CheckBox()
        Me.chkAllowProfileUpdate = New System.Windows.Forms.CheckBox()
        Me.chkAllowDuesPayOnline = New System.Windows.Forms.CheckBox()
        Me.chkAllowCouponUpdate = New System.Windows.Forms.CheckBox()
        Me.chkApprovalRequired = New System.Windows.Forms.CheckBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtCouponAdminEmail = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.txtModuleName = New System.Windows.Forms.TextBox()
        Me.chkAllowEventCategorySelect = New System.Windows.Forms.CheckBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.txtEcommAdminEmail = New System.Windows.Forms.TextBox()
        Me.chkAllowCanadainShipping = New System.Windows.Forms.CheckBox()
        Me.txtTPNClientCode = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.txtCCEmail = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.chkAllowMBShipping = New System.Windows.Forms.CheckBox()
        Me.chkAcceptVisa = New System.Windows.Forms.CheckBox()
        Me.chkAcceptMasterCard = New System.Windows.Forms.CheckBox()
        Me.chkAllowAmex = New System.Windows.Forms.CheckBox()
        Me.chkAllowJapCC = New System.Windows.Forms.CheckBox()
        Me.TabPage24 = New System.Windows.Forms.TabPage()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.FontItalicCheckBox = New System.Windows.Forms.CheckBox()
        Me.HorizontalOffSetTextBox = New System.Windows.Forms.TextBox()
        Me.VerticalOffSetTextBox = New System.Windows.Forms.TextBox()
        Me.txtWMForeColor = New System.Windows.Forms.TextBox()
        Me.FontUnderlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.FontSizeTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage29 = New System.Windows.Forms.TabPage()
        Me.txtWMMenuStyleBackColor = New System.Windows.Forms.TextBox()
        Me.txtWMMenuStyleBorderColor = New System.Windows.Forms.TextBox()
        Me.MenuStyleBorderWidthTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStyleFontBoldCheckBox = New System.Windows.Forms.CheckBox()
        Me.MenuStyleFontItalicCheckBox = New System.Windows.Forms.CheckBox()
        Me.MenuStyleFontUnderlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.MenuStyleFontSizeTextBox = New System.Windows.Forms.TextBox()
        Me.txtWBMenuStyleForeColor = New System.Windows.Forms.TextBox()
        Me.MenuStyleHeightTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStyleWidthTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage30 = New System.Windows.Forms.TabPage()
        Me.txtWMHoverStyleBackColor = New System.Windows.Forms.TextBox()
        Me.txtWMHoverStyleBorderColor = New System.Windows.Forms.TextBox()
        Me.HoverStyleBorderWidthTextBox = New System.Windows.Forms.TextBox()
        Me.HoverStyleFontBoldCheckBox = New System.Windows.Forms.CheckBox()
        Me.HoverStyleFontItalicCheckBox = New System.Windows.Forms.CheckBox()
        Me.HoverStyleFontUnderlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.HoverStyleFontSizeTextBox = New System.Windows.Forms.TextBox()
        Me.txtWMHoverStyleForeColor = New System.Windows.Forms.TextBox()
        Me.HoverStyleHeightTextBox = New System.Windows.Forms.TextBox()
        Me.HoverStyleWidthTextBox = New System.Windows.Forms.TextBox()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.daWebMenuStyle = New System.Data.SqlClient.SqlDataAdapter()
        Me.ddFontNameTextBox = New System.Windows.Forms.ComboBox()
        Me.ddMenuStyleFontName = New System.Windows.Forms.ComboBox()
        Me.ddHoverStyleFontName = New System.Windows.Forms.ComboBox()
        Me.ddBorderStyle = New System.Windows.Forms.ComboBox()
        Me.ddMenuStyleBorderStyle = New System.Windows.Forms.ComboBox()
        Me.ddHoverStyleBorderStyle = New System.Windows.Forms.ComboBox()
        Me.chkAllowDiscover = New System.Windows.Forms.CheckBox()
        Me.WebSettingsBindingSource = New System.Windows.Forms.BindingSource()
        Me.chkAllowChangeQty = New System.Windows.Forms.CheckBox()
        Me.chkAllowMemberPricing = New System.Windows.Forms.CheckBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.txtSalesTax = New System.Windows.Forms.TextBox()
        Me.txtStartOrderNumber = New System.Windows.Forms.TextBox()
        Me.chkOverrideCSS = New System.Windows.Forms.CheckBox()
        Me.lnkloadSampleCSS = New System.Windows.Forms.LinkLabel()
        Me.chkeComAdvancedDetailPage = New CheckBox()
        Me.advancedDetailPageLabel = New Label()
        Me.txtGlobalSHFormula = New TextBox()
        Me.ddGlobalSHItemNum = New ComboBox()
        Me.lblGlobalSHItemNum = New Label()
        Me.chkGlobalSH = New CheckBox()
        Me.Label208 = New Label()
        Me.Label207 = New Label()
        Me.chkDoNotDisplayTransactionHistory = New CheckBox()
        Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWelcomeMessage = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.mnuColorLookUp = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuFontLookUp = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.ComboBox107 = New System.Windows.Forms.ComboBox()
        Me.ComboBox108 = New System.Windows.Forms.ComboBox()
        Me.ComboBox109 = New System.Windows.Forms.ComboBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.txtCSS = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtGSHeaderBorderColor = New System.Windows.Forms.TextBox()
        Me.ddGSHeaderBorderStyle = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderTextFormation = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderTextAlign = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderBorderWidth = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderTextDecoration = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderFontWeight = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderFontVariant = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderFontSize = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderFontStyle = New System.Windows.Forms.ComboBox()
        Me.ddGSHeaderFontFamily = New System.Windows.Forms.ComboBox()
        Me.txtGSHeaderForeColor = New System.Windows.Forms.TextBox()
        Me.txtGSHeaderBackColor = New System.Windows.Forms.TextBox()
        Me.daGeneralStyle = New System.Data.SqlClient.SqlDataAdapter()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddGSBodyFontFamily = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.ddECSTitleFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddECSDayHeaderFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddECSDayFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddECSWeekendDayFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddECSOtherMonthDayFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddECSSelectedDayFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddELSHeaderFontFamily = New System.Windows.Forms.ComboBox()
        Me.ddELSBodyFontFamily = New System.Windows.Forms.ComboBox()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.DsWebPreferencesEventListStyle1 = New dsWebPreferencesEventListStyle()
        Me.daEventListStyle = New System.Data.SqlClient.SqlDataAdapter()
        Me.daEventCalendarStyle = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.DsWebPreferencesEventCalendarStyle1 = New dsWebPreferencesEventCalendarStyle()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.ddGSHyperlinkBorderStyle = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkTextTransformation = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkTextAlign = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkBorderWidth = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkTextDecoration = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkFontWeight = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkFontVariant = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkFontSize = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkFontStyle = New System.Windows.Forms.ComboBox()
        Me.ddGSHyperlinkFontFamily = New System.Windows.Forms.ComboBox()
        Me.DsWebPreferencesGeneralStyle1 = New dsWebPreferencesGeneralStyle()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.daWebSettings = New System.Data.SqlClient.SqlDataAdapter()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.txtHighLightBoxColor = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.txtIRReportCode = New System.Windows.Forms.TextBox()
        Me.ddDirectoryFormat = New System.Windows.Forms.ComboBox()
        Me.dsDirectoryFormats = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.txtMessageFontSize = New System.Windows.Forms.TextBox()
        Me.txtDaysToShowNewMemIcon = New System.Windows.Forms.TextBox()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.txtNewIconURL = New System.Windows.Forms.TextBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.txtDaysAMemberIsNew = New System.Windows.Forms.TextBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.txtNewIconImageName = New System.Windows.Forms.TextBox()
        Me.chkLaunchNewBrowserWindow = New System.Windows.Forms.CheckBox()
        Me.TabPage25 = New System.Windows.Forms.TabPage()
        Me.txtUnsubscribeEmail = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.chkShowPhone1 = New System.Windows.Forms.CheckBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.txtMinReferrals = New System.Windows.Forms.TextBox()
        Me.TabPage26 = New System.Windows.Forms.TabPage()
        Me.txtFrontDeskMessage = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.txtFrontDeskMemberMessage = New System.Windows.Forms.TextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.txtDefaultIRReportDays = New System.Windows.Forms.TextBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.DsWebSettings1 = New Belbenix.dsWebSettings()
        Me.chkHyperlinkMainContactEmail = New System.Windows.Forms.CheckBox()
        Me.chkMailTo = New System.Windows.Forms.CheckBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.txtEmailImageName = New System.Windows.Forms.TextBox()
        Me.chkIncludeDescrInSearch = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.chkIncludeBusDescrIncategorySearch = New System.Windows.Forms.CheckBox()
        Me.chkCouponShowCategory = New System.Windows.Forms.CheckBox()
        Me.TabPage27 = New System.Windows.Forms.TabPage()
        Me.DsWebMenuStyle = New Belbenix.dsWebMenuStyle()
        Me.WebMenuStyleBindingSource = New System.Windows.Forms.BindingSource()
        Me.TabControl6 = New System.Windows.Forms.TabControl()
        Me.TabPage28 = New System.Windows.Forms.TabPage()
        Me.BorderWidthTextBox = New System.Windows.Forms.TextBox()
        Me.HeightTextBox = New System.Windows.Forms.TextBox()
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.WidthTextBox = New System.Windows.Forms.TextBox()
        Me.DissapearAfterTextBox = New System.Windows.Forms.TextBox()
        Me.BottomSeperatorImageURLTextBox = New System.Windows.Forms.TextBox()
        Me.TopSeperatorImageURLTextBox = New System.Windows.Forms.TextBox()
        Me.txtWMBorderColor = New System.Windows.Forms.TextBox()
        Me.FontBoldCheckBox = New System.Windows.Forms.CheckBox()
        Me.PopOutImageURLTextBox = New System.Windows.Forms.TextBox()
        Me.EnableDefaultPopOutImageCheckBox = New System.Windows.Forms.CheckBox()
        Me.txtWMBackColor = New System.Windows.Forms.TextBox()
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        Me.SqlInsertCommand5.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand5.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand5.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand4.Connection = Me.SqlConnection1
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand3.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        Me.SqlInsertCommand4.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand4.Connection = Me.SqlConnection1
        '
        'daGeneralStyle
        '
        Me.daGeneralStyle.DeleteCommand = Me.SqlDeleteCommand1
        Me.daGeneralStyle.InsertCommand = Me.SqlInsertCommand1
        Me.daGeneralStyle.SelectCommand = Me.SqlSelectCommand1
        Me.daGeneralStyle.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebPreferences", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("GENHeader_ForeColor", "GENHeader_ForeColor"), New System.Data.Common.DataColumnMapping("GENHeader_BackColor", "GENHeader_BackColor"), New System.Data.Common.DataColumnMapping("GENHeader_FontFamily", "GENHeader_FontFamily"), New System.Data.Common.DataColumnMapping("GENHeader_FontSize", "GENHeader_FontSize"), New System.Data.Common.DataColumnMapping("GENHeader_FontStyle", "GENHeader_FontStyle"), New System.Data.Common.DataColumnMapping("GENHeader_FontWeight", "GENHeader_FontWeight"), New System.Data.Common.DataColumnMapping("GENHeader_FontVariant", "GENHeader_FontVariant"), New System.Data.Common.DataColumnMapping("GENHeader_TextAlign", "GENHeader_TextAlign"), New System.Data.Common.DataColumnMapping("GENHeader_TextTransformation", "GENHeader_TextTransformation"), New System.Data.Common.DataColumnMapping("GENHeader_TextDecoration", "GENHeader_TextDecoration"), New System.Data.Common.DataColumnMapping("GENHeader_BorderColor", "GENHeader_BorderColor"), New System.Data.Common.DataColumnMapping("GENHeader_BorderWidth", "GENHeader_BorderWidth"), New System.Data.Common.DataColumnMapping("GENHeader_BorderStyle", "GENHeader_BorderStyle"), New System.Data.Common.DataColumnMapping("GENBody_ForeColor", "GENBody_ForeColor"), New System.Data.Common.DataColumnMapping("GENBody_BackColor", "GENBody_BackColor"), New System.Data.Common.DataColumnMapping("GENBody_FontFamily", "GENBody_FontFamily"), New System.Data.Common.DataColumnMapping("GENBody_FontSize", "GENBody_FontSize"), New System.Data.Common.DataColumnMapping("GENBody_FontStyle", "GENBody_FontStyle"), New System.Data.Common.DataColumnMapping("GENBody_FontWeight", "GENBody_FontWeight"), New System.Data.Common.DataColumnMapping("GENBody_FontVariant", "GENBody_FontVariant"), New System.Data.Common.DataColumnMapping("GENBody_TextAlign", "GENBody_TextAlign"), New System.Data.Common.DataColumnMapping("GENBody_TextTransformation", "GENBody_TextTransformation"), New System.Data.Common.DataColumnMapping("GENBody_TextDecoration", "GENBody_TextDecoration"), New System.Data.Common.DataColumnMapping("GENBody_BorderColor", "GENBody_BorderColor"), New System.Data.Common.DataColumnMapping("GENBody_BorderWidth", "GENBody_BorderWidth"), New System.Data.Common.DataColumnMapping("GENBody_BorderStyle", "GENBody_BorderStyle"), New System.Data.Common.DataColumnMapping("GENHyperlink_ForeColor", "GENHyperlink_ForeColor"), New System.Data.Common.DataColumnMapping("GENHyperlink_BackColor", "GENHyperlink_BackColor"), New System.Data.Common.DataColumnMapping("GENHyperlink_FontFamily", "GENHyperlink_FontFamily"), New System.Data.Common.DataColumnMapping("GENHyperlink_FontSize", "GENHyperlink_FontSize"), New System.Data.Common.DataColumnMapping("GENHyperlink_FontStyle", "GENHyperlink_FontStyle"), New System.Data.Common.DataColumnMapping("GENHyperlink_FontWeight", "GENHyperlink_FontWeight"), New System.Data.Common.DataColumnMapping("GENHyperlink_FontVariant", "GENHyperlink_FontVariant"), New System.Data.Common.DataColumnMapping("GENHyperlink_TextAlign", "GENHyperlink_TextAlign"), New System.Data.Common.DataColumnMapping("GENHyperlink_TextTransformation", "GENHyperlink_TextTransformation"), New System.Data.Common.DataColumnMapping("GENHyperlink_TextDecoration", "GENHyperlink_TextDecoration"), New System.Data.Common.DataColumnMapping("GENHyperlink_BorderColor", "GENHyperlink_BorderColor"), New System.Data.Common.DataColumnMapping("GENHyperlink_BorderWidth", "GENHyperlink_BorderWidth"), New System.Data.Common.DataColumnMapping("GENHyperlink_BorderStyle", "GENHyperlink_BorderStyle"), New System.Data.Common.DataColumnMapping("OverrideCSS", "OverrideCSS"), New System.Data.Common.DataColumnMapping("CSS", "CSS")})})
        Me.daGeneralStyle.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ID, GENHeader_ForeColor, GENHeader_BackColor, GENHeader_FontFamily, GENHe" &
    "ader_FontSize, GENHeader_FontStyle, GENHeader_FontWeight, GENHeader_FontVariant," &
    " GENHeader_TextAlign, GENHeader_TextTransformation, GENHeader_TextDecoration, GE" &
    "NHeader_BorderColor, GENHeader_BorderWidth, GENHeader_BorderStyle, GENBody_ForeC" &
    "olor, GENBody_BackColor, GENBody_FontFamily, GENBody_FontSize, GENBody_FontStyle" &
    ", GENBody_FontWeight, GENBody_FontVariant, GENBody_TextAlign, GENBody_TextTransf" &
    "ormation, GENBody_TextDecoration, GENBody_BorderColor, GENBody_BorderWidth, GENB" &
    "ody_BorderStyle, GENHyperlink_ForeColor, GENHyperlink_BackColor, GENHyperlink_Fo" &
    "ntFamily, GENHyperlink_FontSize, GENHyperlink_FontStyle, GENHyperlink_FontWeight" &
    ", GENHyperlink_FontVariant, GENHyperlink_TextAlign, GENHyperlink_TextTransformat" &
    "ion, GENHyperlink_TextDecoration, GENHyperlink_BorderColor, GENHyperlink_BorderW" &
    "idth, GENHyperlink_BorderStyle, OverrideCSS, CSS FROM WebPreferences"
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "INSERT INTO WebPreferences (GENHeader_ForeColor, GENHeader_BackColor, GENHeader_" &
    "FontFamily, GENHeader_FontSize, GENHeader_FontStyle, GENHeader_FontWeight, GENHe" &
    "ader_FontVariant, GENHeader_TextAlign, GENHeader_TextTransformation, GENHeader_T" &
    "extDecoration, GENHeader_BorderColor, GENHeader_BorderWidth, GENHeader_BorderSty" &
    "le, GENBody_ForeColor, GENBody_BackColor, GENBody_FontFamily, GENBody_FontSize, " &
    "GENBody_FontStyle, GENBody_FontWeight, GENBody_FontVariant, GENBody_TextAlign, G" &
    "ENBody_TextTransformation, GENBody_TextDecoration, GENBody_BorderColor, GENBody_" &
    "BorderWidth, GENBody_BorderStyle, GENHyperlink_ForeColor, GENHyperlink_BackColor" &
    ", GENHyperlink_FontFamily, GENHyperlink_FontSize, GENHyperlink_FontStyle, GENHyp" &
    "erlink_FontWeight, GENHyperlink_FontVariant, GENHyperlink_TextAlign, GENHyperlin" &
    "k_TextTransformation, GENHyperlink_TextDecoration, GENHyperlink_BorderColor, GEN" &
    "Hyperlink_BorderWidth, GENHyperlink_BorderStyle, OverrideCSS, CSS) VALUES (@GENH" &
    "eader_ForeColor, @GENHeader_BackColor, @GENHeader_FontFamily, @GENHeader_FontSiz" &
    "e, @GENHeader_FontStyle, @GENHeader_FontWeight, @GENHeader_FontVariant, @GENHead" &
    "er_TextAlign, @GENHeader_TextTransformation, @GENHeader_TextDecoration, @GENHead" &
    "er_BorderColor, @GENHeader_BorderWidth, @GENHeader_BorderStyle, @GENBody_ForeCol" &
    "or, @GENBody_BackColor, @GENBody_FontFamily, @GENBody_FontSize, @GENBody_FontSty" &
    "le, @GENBody_FontWeight, @GENBody_FontVariant, @GENBody_TextAlign, @GENBody_Text" &
    "Transformation, @GENBody_TextDecoration, @GENBody_BorderColor, @GENBody_BorderWi" &
    "dth, @GENBody_BorderStyle, @GENHyperlink_ForeColor, @GENHyperlink_BackColor, @GE" &
    "NHyperlink_FontFamily, @GENHyperlink_FontSize, @GENHyperlink_FontStyle, @GENHype" &
    "rlink_FontWeight, @GENHyperlink_FontVariant, @GENHyperlink_TextAlign, @GENHyperl" &
    "ink_TextTransformation, @GENHyperlink_TextDecoration, @GENHyperlink_BorderColor," &
    " @GENHyperlink_BorderWidth, @GENHyperlink_BorderStyle, @OverrideCSS, @CSS); SELE" &
    "CT ID, GENHeader_ForeColor, GENHeader_BackColor, GENHeader_FontFamily, GENHeader" &
    "_FontSize, GENHeader_FontStyle, GENHeader_FontWeight, GENHeader_FontVariant, GEN" &
    "Header_TextAlign, GENHeader_TextTransformation, GENHeader_TextDecoration, GENHea" &
    "der_BorderColor, GENHeader_BorderWidth, GENHeader_BorderStyle, GENBody_ForeColor" &
    ", GENBody_BackColor, GENBody_FontFamily, GENBody_FontSize, GENBody_FontStyle, GE" &
    "NBody_FontWeight, GENBody_FontVariant, GENBody_TextAlign, GENBody_TextTransforma" &
    "tion, GENBody_TextDecoration, GENBody_BorderColor, GENBody_BorderWidth, GENBody_" &
    "BorderStyle, GENHyperlink_ForeColor, GENHyperlink_BackColor, GENHyperlink_FontFa" &
    "mily, GENHyperlink_FontSize, GENHyperlink_FontStyle, GENHyperlink_FontWeight, GE" &
    "NHyperlink_FontVariant, GENHyperlink_TextAlign, GENHyperlink_TextTransformation," &
    " GENHyperlink_TextDecoration, GENHyperlink_BorderColor, GENHyperlink_BorderWidth" &
    ", GENHyperlink_BorderStyle, OverrideCSS, CSS FROM WebPreferences WHERE (ID = SCO" &
    "PE_IDENTITY())"
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@GENHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@GENBody_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENBody_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_BackColor"), New System.Data.SqlClient.SqlParameter("@GENBody_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENBody_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontSize"), New System.Data.SqlClient.SqlParameter("@GENBody_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENBody_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENBody_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENBody_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENBody_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENBody_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderStyle"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BackColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontSize"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderStyle"), New System.Data.SqlClient.SqlParameter("@OverrideCSS", System.Data.SqlDbType.Bit, 1, "OverrideCSS"), New System.Data.SqlClient.SqlParameter("@CSS", System.Data.SqlDbType.NVarChar, 0, "CSS")})
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE WebPreferences SET GENHeader_ForeColor = @GENHeader_ForeColor, GENHeader_" &
    "BackColor = @GENHeader_BackColor, GENHeader_FontFamily = @GENHeader_FontFamily, " &
    "GENHeader_FontSize = @GENHeader_FontSize, GENHeader_FontStyle = @GENHeader_FontS" &
    "tyle, GENHeader_FontWeight = @GENHeader_FontWeight, GENHeader_FontVariant = @GEN" &
    "Header_FontVariant, GENHeader_TextAlign = @GENHeader_TextAlign, GENHeader_TextTr" &
    "ansformation = @GENHeader_TextTransformation, GENHeader_TextDecoration = @GENHea" &
    "der_TextDecoration, GENHeader_BorderColor = @GENHeader_BorderColor, GENHeader_Bo" &
    "rderWidth = @GENHeader_BorderWidth, GENHeader_BorderStyle = @GENHeader_BorderSty" &
    "le, GENBody_ForeColor = @GENBody_ForeColor, GENBody_BackColor = @GENBody_BackCol" &
    "or, GENBody_FontFamily = @GENBody_FontFamily, GENBody_FontSize = @GENBody_FontSi" &
    "ze, GENBody_FontStyle = @GENBody_FontStyle, GENBody_FontWeight = @GENBody_FontWe" &
    "ight, GENBody_FontVariant = @GENBody_FontVariant, GENBody_TextAlign = @GENBody_T" &
    "extAlign, GENBody_TextTransformation = @GENBody_TextTransformation, GENBody_Text" &
    "Decoration = @GENBody_TextDecoration, GENBody_BorderColor = @GENBody_BorderColor" &
    ", GENBody_BorderWidth = @GENBody_BorderWidth, GENBody_BorderStyle = @GENBody_Bor" &
    "derStyle, GENHyperlink_ForeColor = @GENHyperlink_ForeColor, GENHyperlink_BackCol" &
    "or = @GENHyperlink_BackColor, GENHyperlink_FontFamily = @GENHyperlink_FontFamily" &
    ", GENHyperlink_FontSize = @GENHyperlink_FontSize, GENHyperlink_FontStyle = @GENH" &
    "yperlink_FontStyle, GENHyperlink_FontWeight = @GENHyperlink_FontWeight, GENHyper" &
    "link_FontVariant = @GENHyperlink_FontVariant, GENHyperlink_TextAlign = @GENHyper" &
    "link_TextAlign, GENHyperlink_TextTransformation = @GENHyperlink_TextTransformati" &
    "on, GENHyperlink_TextDecoration = @GENHyperlink_TextDecoration, GENHyperlink_Bor" &
    "derColor = @GENHyperlink_BorderColor, GENHyperlink_BorderWidth = @GENHyperlink_B" &
    "orderWidth, GENHyperlink_BorderStyle = @GENHyperlink_BorderStyle, OverrideCSS = " &
    "@OverrideCSS, CSS = @CSS WHERE (ID = @Original_ID); SELECT ID, GENHeader_ForeCol" &
    "or, GENHeader_BackColor, GENHeader_FontFamily, GENHeader_FontSize, GENHeader_Fon" &
    "tStyle, GENHeader_FontWeight, GENHeader_FontVariant, GENHeader_TextAlign, GENHea" &
    "der_TextTransformation, GENHeader_TextDecoration, GENHeader_BorderColor, GENHead" &
    "er_BorderWidth, GENHeader_BorderStyle, GENBody_ForeColor, GENBody_BackColor, GEN" &
    "Body_FontFamily, GENBody_FontSize, GENBody_FontStyle, GENBody_FontWeight, GENBod" &
    "y_FontVariant, GENBody_TextAlign, GENBody_TextTransformation, GENBody_TextDecora" &
    "tion, GENBody_BorderColor, GENBody_BorderWidth, GENBody_BorderStyle, GENHyperlin" &
    "k_ForeColor, GENHyperlink_BackColor, GENHyperlink_FontFamily, GENHyperlink_FontS" &
    "ize, GENHyperlink_FontStyle, GENHyperlink_FontWeight, GENHyperlink_FontVariant, " &
    "GENHyperlink_TextAlign, GENHyperlink_TextTransformation, GENHyperlink_TextDecora" &
    "tion, GENHyperlink_BorderColor, GENHyperlink_BorderWidth, GENHyperlink_BorderSty" &
    "le, OverrideCSS, CSS FROM WebPreferences WHERE (ID = @ID)"
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@GENHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@GENBody_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENBody_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_BackColor"), New System.Data.SqlClient.SqlParameter("@GENBody_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENBody_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontSize"), New System.Data.SqlClient.SqlParameter("@GENBody_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENBody_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENBody_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENBody_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENBody_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENBody_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENBody_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENBody_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENBody_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENBody_BorderStyle"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_ForeColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_ForeColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BackColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BackColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontFamily", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontFamily"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontSize", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontSize"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontStyle", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontStyle"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontWeight", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontWeight"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_FontVariant", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_FontVariant"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextAlign", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextAlign"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextTransformation"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_TextDecoration"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderColor", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderColor"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderWidth"), New System.Data.SqlClient.SqlParameter("@GENHyperlink_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "GENHyperlink_BorderStyle"), New System.Data.SqlClient.SqlParameter("@OverrideCSS", System.Data.SqlDbType.Bit, 1, "OverrideCSS"), New System.Data.SqlClient.SqlParameter("@CSS", System.Data.SqlDbType.NVarChar, 0, "CSS"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "DELETE FROM WebPreferences WHERE (ID = @Original_ID)"
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daEventListStyle
        '
        Me.daEventListStyle.DeleteCommand = Me.SqlDeleteCommand2
        Me.daEventListStyle.InsertCommand = Me.SqlInsertCommand2
        Me.daEventListStyle.SelectCommand = Me.SqlSelectCommand2
        Me.daEventListStyle.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebPreferences", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_ForeColor", "EVTLISTHeader_ForeColor"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_BackColor", "EVTLISTHeader_BackColor"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_FontFamily", "EVTLISTHeader_FontFamily"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_FontSize", "EVTLISTHeader_FontSize"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_FontStyle", "EVTLISTHeader_FontStyle"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_FontWeight", "EVTLISTHeader_FontWeight"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_FontVariant", "EVTLISTHeader_FontVariant"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_TextAlign", "EVTLISTHeader_TextAlign"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_TextTransformation", "EVTLISTHeader_TextTransformation"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_TextDecoration", "EVTLISTHeader_TextDecoration"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_BorderColor", "EVTLISTHeader_BorderColor"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_BorderWidth", "EVTLISTHeader_BorderWidth"), New System.Data.Common.DataColumnMapping("EVTLISTHeader_BorderStyle", "EVTLISTHeader_BorderStyle"), New System.Data.Common.DataColumnMapping("EVTLISTBody_ForeColor", "EVTLISTBody_ForeColor"), New System.Data.Common.DataColumnMapping("EVTLISTBody_BackColor", "EVTLISTBody_BackColor"), New System.Data.Common.DataColumnMapping("EVTLISTBody_FontFamily", "EVTLISTBody_FontFamily"), New System.Data.Common.DataColumnMapping("EVTLISTBody_FontSize", "EVTLISTBody_FontSize"), New System.Data.Common.DataColumnMapping("EVTLISTBody_FontStyle", "EVTLISTBody_FontStyle"), New System.Data.Common.DataColumnMapping("EVTLISTBody_FontWeight", "EVTLISTBody_FontWeight"), New System.Data.Common.DataColumnMapping("EVTLISTBody_FontVariant", "EVTLISTBody_FontVariant"), New System.Data.Common.DataColumnMapping("EVTLISTBody_TextAlign", "EVTLISTBody_TextAlign"), New System.Data.Common.DataColumnMapping("EVTLISTBody_TextTransformation", "EVTLISTBody_TextTransformation"), New System.Data.Common.DataColumnMapping("EVTLISTBody_TextDecoration", "EVTLISTBody_TextDecoration"), New System.Data.Common.DataColumnMapping("EVTLISTBody_BorderColor", "EVTLISTBody_BorderColor"), New System.Data.Common.DataColumnMapping("EVTLISTBody_BorderWidth", "EVTLISTBody_BorderWidth"), New System.Data.Common.DataColumnMapping("EVTLISTBody_BorderStyle", "EVTLISTBody_BorderStyle")})})
        Me.daEventListStyle.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT ID, EVTLISTHeader_ForeColor, EVTLISTHeader_BackColor, EVTLISTHeader_FontF" &
    "amily, EVTLISTHeader_FontSize, EVTLISTHeader_FontStyle, EVTLISTHeader_FontWeight" &
    ", EVTLISTHeader_FontVariant, EVTLISTHeader_TextAlign, EVTLISTHeader_TextTransfor" &
    "mation, EVTLISTHeader_TextDecoration, EVTLISTHeader_BorderColor, EVTLISTHeader_B" &
    "orderWidth, EVTLISTHeader_BorderStyle, EVTLISTBody_ForeColor, EVTLISTBody_BackCo" &
    "lor, EVTLISTBody_FontFamily, EVTLISTBody_FontSize, EVTLISTBody_FontStyle, EVTLIS" &
    "TBody_FontWeight, EVTLISTBody_FontVariant, EVTLISTBody_TextAlign, EVTLISTBody_Te" &
    "xtTransformation, EVTLISTBody_TextDecoration, EVTLISTBody_BorderColor, EVTLISTBo" &
    "dy_BorderWidth, EVTLISTBody_BorderStyle FROM WebPreferences"
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "INSERT INTO WebPreferences (EVTLISTHeader_ForeColor, EVTLISTHeader_BackColor, EV" &
    "TLISTHeader_FontFamily, EVTLISTHeader_FontSize, EVTLISTHeader_FontStyle, EVTLIST" &
    "Header_FontWeight, EVTLISTHeader_FontVariant, EVTLISTHeader_TextAlign, EVTLISTHe" &
    "ader_TextTransformation, EVTLISTHeader_TextDecoration, EVTLISTHeader_BorderColor" &
    ", EVTLISTHeader_BorderWidth, EVTLISTHeader_BorderStyle, EVTLISTBody_ForeColor, E" &
    "VTLISTBody_BackColor, EVTLISTBody_FontFamily, EVTLISTBody_FontSize, EVTLISTBody_" &
    "FontStyle, EVTLISTBody_FontWeight, EVTLISTBody_FontVariant, EVTLISTBody_TextAlig" &
    "n, EVTLISTBody_TextTransformation, EVTLISTBody_TextDecoration, EVTLISTBody_Borde" &
    "rColor, EVTLISTBody_BorderWidth, EVTLISTBody_BorderStyle) VALUES (@EVTLISTHeader" &
    "_ForeColor, @EVTLISTHeader_BackColor, @EVTLISTHeader_FontFamily, @EVTLISTHeader_" &
    "FontSize, @EVTLISTHeader_FontStyle, @EVTLISTHeader_FontWeight, @EVTLISTHeader_Fo" &
    "ntVariant, @EVTLISTHeader_TextAlign, @EVTLISTHeader_TextTransformation, @EVTLIST" &
    "Header_TextDecoration, @EVTLISTHeader_BorderColor, @EVTLISTHeader_BorderWidth, @" &
    "EVTLISTHeader_BorderStyle, @EVTLISTBody_ForeColor, @EVTLISTBody_BackColor, @EVTL" &
    "ISTBody_FontFamily, @EVTLISTBody_FontSize, @EVTLISTBody_FontStyle, @EVTLISTBody_" &
    "FontWeight, @EVTLISTBody_FontVariant, @EVTLISTBody_TextAlign, @EVTLISTBody_TextT" &
    "ransformation, @EVTLISTBody_TextDecoration, @EVTLISTBody_BorderColor, @EVTLISTBo" &
    "dy_BorderWidth, @EVTLISTBody_BorderStyle); SELECT ID, EVTLISTHeader_ForeColor, E" &
    "VTLISTHeader_BackColor, EVTLISTHeader_FontFamily, EVTLISTHeader_FontSize, EVTLIS" &
    "THeader_FontStyle, EVTLISTHeader_FontWeight, EVTLISTHeader_FontVariant, EVTLISTH" &
    "eader_TextAlign, EVTLISTHeader_TextTransformation, EVTLISTHeader_TextDecoration," &
    " EVTLISTHeader_BorderColor, EVTLISTHeader_BorderWidth, EVTLISTHeader_BorderStyle" &
    ", EVTLISTBody_ForeColor, EVTLISTBody_BackColor, EVTLISTBody_FontFamily, EVTLISTB" &
    "ody_FontSize, EVTLISTBody_FontStyle, EVTLISTBody_FontWeight, EVTLISTBody_FontVar" &
    "iant, EVTLISTBody_TextAlign, EVTLISTBody_TextTransformation, EVTLISTBody_TextDec" &
    "oration, EVTLISTBody_BorderColor, EVTLISTBody_BorderWidth, EVTLISTBody_BorderSty" &
    "le FROM WebPreferences WHERE (ID = SCOPE_IDENTITY())"
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_ForeColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_ForeColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BackColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BackColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontFamily", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontFamily"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontSize", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontSize"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontWeight", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontWeight"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontVariant", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontVariant"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextAlign", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextAlign"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextTransformation"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextDecoration"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderWidth"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderStyle")})
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = "UPDATE WebPreferences SET EVTLISTHeader_ForeColor = @EVTLISTHeader_ForeColor, EV" &
    "TLISTHeader_BackColor = @EVTLISTHeader_BackColor, EVTLISTHeader_FontFamily = @EV" &
    "TLISTHeader_FontFamily, EVTLISTHeader_FontSize = @EVTLISTHeader_FontSize, EVTLIS" &
    "THeader_FontStyle = @EVTLISTHeader_FontStyle, EVTLISTHeader_FontWeight = @EVTLIS" &
    "THeader_FontWeight, EVTLISTHeader_FontVariant = @EVTLISTHeader_FontVariant, EVTL" &
    "ISTHeader_TextAlign = @EVTLISTHeader_TextAlign, EVTLISTHeader_TextTransformation" &
    " = @EVTLISTHeader_TextTransformation, EVTLISTHeader_TextDecoration = @EVTLISTHea" &
    "der_TextDecoration, EVTLISTHeader_BorderColor = @EVTLISTHeader_BorderColor, EVTL" &
    "ISTHeader_BorderWidth = @EVTLISTHeader_BorderWidth, EVTLISTHeader_BorderStyle = " &
    "@EVTLISTHeader_BorderStyle, EVTLISTBody_ForeColor = @EVTLISTBody_ForeColor, EVTL" &
    "ISTBody_BackColor = @EVTLISTBody_BackColor, EVTLISTBody_FontFamily = @EVTLISTBod" &
    "y_FontFamily, EVTLISTBody_FontSize = @EVTLISTBody_FontSize, EVTLISTBody_FontStyl" &
    "e = @EVTLISTBody_FontStyle, EVTLISTBody_FontWeight = @EVTLISTBody_FontWeight, EV" &
    "TLISTBody_FontVariant = @EVTLISTBody_FontVariant, EVTLISTBody_TextAlign = @EVTLI" &
    "STBody_TextAlign, EVTLISTBody_TextTransformation = @EVTLISTBody_TextTransformati" &
    "on, EVTLISTBody_TextDecoration = @EVTLISTBody_TextDecoration, EVTLISTBody_Border" &
    "Color = @EVTLISTBody_BorderColor, EVTLISTBody_BorderWidth = @EVTLISTBody_BorderW" &
    "idth, EVTLISTBody_BorderStyle = @EVTLISTBody_BorderStyle WHERE (ID = @Original_I" &
    "D); SELECT ID, EVTLISTHeader_ForeColor, EVTLISTHeader_BackColor, EVTLISTHeader_F" &
    "ontFamily, EVTLISTHeader_FontSize, EVTLISTHeader_FontStyle, EVTLISTHeader_FontWe" &
    "ight, EVTLISTHeader_FontVariant, EVTLISTHeader_TextAlign, EVTLISTHeader_TextTran" &
    "sformation, EVTLISTHeader_TextDecoration, EVTLISTHeader_BorderColor, EVTLISTHead" &
    "er_BorderWidth, EVTLISTHeader_BorderStyle, EVTLISTBody_ForeColor, EVTLISTBody_Ba" &
    "ckColor, EVTLISTBody_FontFamily, EVTLISTBody_FontSize, EVTLISTBody_FontStyle, EV" &
    "TLISTBody_FontWeight, EVTLISTBody_FontVariant, EVTLISTBody_TextAlign, EVTLISTBod" &
    "y_TextTransformation, EVTLISTBody_TextDecoration, EVTLISTBody_BorderColor, EVTLI" &
    "STBody_BorderWidth, EVTLISTBody_BorderStyle FROM WebPreferences WHERE (ID = @ID)"
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@EVTLISTHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_ForeColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_ForeColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BackColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BackColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontFamily", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontFamily"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontSize", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontSize"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontStyle"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontWeight", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontWeight"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_FontVariant", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_FontVariant"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextAlign", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextAlign"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextTransformation"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_TextDecoration"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderColor", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderColor"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderWidth"), New System.Data.SqlClient.SqlParameter("@EVTLISTBody_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "EVTLISTBody_BorderStyle"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "DELETE FROM WebPreferences WHERE (ID = @Original_ID)"
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daEventCalendarStyle
        '
        Me.daEventCalendarStyle.DeleteCommand = Me.SqlDeleteCommand3
        Me.daEventCalendarStyle.InsertCommand = Me.SqlInsertCommand3
        Me.daEventCalendarStyle.SelectCommand = Me.SqlSelectCommand3
        Me.daEventCalendarStyle.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebPreferences", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("CALTitle_ForeColor", "CALTitle_ForeColor"), New System.Data.Common.DataColumnMapping("CALTitle_BackColor", "CALTitle_BackColor"), New System.Data.Common.DataColumnMapping("CALTitle_FontFamily", "CALTitle_FontFamily"), New System.Data.Common.DataColumnMapping("CALTitle_FontSize", "CALTitle_FontSize"), New System.Data.Common.DataColumnMapping("CALTitle_FontStyle", "CALTitle_FontStyle"), New System.Data.Common.DataColumnMapping("CALTitle_FontWeight", "CALTitle_FontWeight"), New System.Data.Common.DataColumnMapping("CALTitle_FontVariant", "CALTitle_FontVariant"), New System.Data.Common.DataColumnMapping("CALTitle_TextAlign", "CALTitle_TextAlign"), New System.Data.Common.DataColumnMapping("CALTitle_TextTransformation", "CALTitle_TextTransformation"), New System.Data.Common.DataColumnMapping("CALTitle_TextDecoration", "CALTitle_TextDecoration"), New System.Data.Common.DataColumnMapping("CALTitle_BorderColor", "CALTitle_BorderColor"), New System.Data.Common.DataColumnMapping("CALTitle_BorderWidth", "CALTitle_BorderWidth"), New System.Data.Common.DataColumnMapping("CALTitle_BorderStyle", "CALTitle_BorderStyle"), New System.Data.Common.DataColumnMapping("CALDayHeader_ForeColor", "CALDayHeader_ForeColor"), New System.Data.Common.DataColumnMapping("CALDayHeader_BackColor", "CALDayHeader_BackColor"), New System.Data.Common.DataColumnMapping("CALDayHeader_FontFamily", "CALDayHeader_FontFamily"), New System.Data.Common.DataColumnMapping("CALDayHeader_FontSize", "CALDayHeader_FontSize"), New System.Data.Common.DataColumnMapping("CALDayHeader_FontStyle", "CALDayHeader_FontStyle"), New System.Data.Common.DataColumnMapping("CALDayHeader_FontWeight", "CALDayHeader_FontWeight"), New System.Data.Common.DataColumnMapping("CALDayHeader_FontVariant", "CALDayHeader_FontVariant"), New System.Data.Common.DataColumnMapping("CALDayHeader_TextAlign", "CALDayHeader_TextAlign"), New System.Data.Common.DataColumnMapping("CALDayHeader_TextTransformation", "CALDayHeader_TextTransformation"), New System.Data.Common.DataColumnMapping("CALDayHeader_TextDecoration", "CALDayHeader_TextDecoration"), New System.Data.Common.DataColumnMapping("CALDayHeader_BorderColor", "CALDayHeader_BorderColor"), New System.Data.Common.DataColumnMapping("CALDayHeader_BorderWidth", "CALDayHeader_BorderWidth"), New System.Data.Common.DataColumnMapping("CALDayHeader_BorderStyle", "CALDayHeader_BorderStyle"), New System.Data.Common.DataColumnMapping("CALDay_ForeColor", "CALDay_ForeColor"), New System.Data.Common.DataColumnMapping("CALDay_BackColor", "CALDay_BackColor"), New System.Data.Common.DataColumnMapping("CALDay_FontFamily", "CALDay_FontFamily"), New System.Data.Common.DataColumnMapping("CALDay_FontSize", "CALDay_FontSize"), New System.Data.Common.DataColumnMapping("CALDay_FontStyle", "CALDay_FontStyle"), New System.Data.Common.DataColumnMapping("CALDay_FontWeight", "CALDay_FontWeight"), New System.Data.Common.DataColumnMapping("CALDay_FontVariant", "CALDay_FontVariant"), New System.Data.Common.DataColumnMapping("CALDay_TextAlign", "CALDay_TextAlign"), New System.Data.Common.DataColumnMapping("CALDay_TextTransformation", "CALDay_TextTransformation"), New System.Data.Common.DataColumnMapping("CALDay_TextDecoration", "CALDay_TextDecoration"), New System.Data.Common.DataColumnMapping("CALDay_BorderColor", "CALDay_BorderColor"), New System.Data.Common.DataColumnMapping("CALDay_BorderWidth", "CALDay_BorderWidth"), New System.Data.Common.DataColumnMapping("CALDay_BorderStyle", "CALDay_BorderStyle"), New System.Data.Common.DataColumnMapping("CALWeekendDay_ForeColor", "CALWeekendDay_ForeColor"), New System.Data.Common.DataColumnMapping("CALWeekendDay_BackColor", "CALWeekendDay_BackColor"), New System.Data.Common.DataColumnMapping("CALWeekendDay_FontFamily", "CALWeekendDay_FontFamily"), New System.Data.Common.DataColumnMapping("CALWeekendDay_FontSize", "CALWeekendDay_FontSize"), New System.Data.Common.DataColumnMapping("CALWeekendDay_FontStyle", "CALWeekendDay_FontStyle"), New System.Data.Common.DataColumnMapping("CALWeekendDay_FontWeight", "CALWeekendDay_FontWeight"), New System.Data.Common.DataColumnMapping("CALWeekendDay_FontVariant", "CALWeekendDay_FontVariant"), New System.Data.Common.DataColumnMapping("CALWeekendDay_TextAlign", "CALWeekendDay_TextAlign"), New System.Data.Common.DataColumnMapping("CALWeekendDay_TextTransformation", "CALWeekendDay_TextTransformation"), New System.Data.Common.DataColumnMapping("CALWeekendDay_TextDecoration", "CALWeekendDay_TextDecoration"), New System.Data.Common.DataColumnMapping("CALWeekendDay_BorderColor", "CALWeekendDay_BorderColor"), New System.Data.Common.DataColumnMapping("CALWeekendDay_BorderWidth", "CALWeekendDay_BorderWidth"), New System.Data.Common.DataColumnMapping("CALWeekendDay_BorderStyle", "CALWeekendDay_BorderStyle"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_ForeColor", "CALOtherMonthDay_ForeColor"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_BackColor", "CALOtherMonthDay_BackColor"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_FontFamily", "CALOtherMonthDay_FontFamily"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_FontSize", "CALOtherMonthDay_FontSize"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_FontStyle", "CALOtherMonthDay_FontStyle"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_FontWeight", "CALOtherMonthDay_FontWeight"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_FontVariant", "CALOtherMonthDay_FontVariant"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_TextAlign", "CALOtherMonthDay_TextAlign"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_TextTransformation", "CALOtherMonthDay_TextTransformation"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_TextDecoration", "CALOtherMonthDay_TextDecoration"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_BorderColor", "CALOtherMonthDay_BorderColor"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_BorderWidth", "CALOtherMonthDay_BorderWidth"), New System.Data.Common.DataColumnMapping("CALOtherMonthDay_BorderStyle", "CALOtherMonthDay_BorderStyle"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("CALToday_ForeColor", "CALToday_ForeColor"), New System.Data.Common.DataColumnMapping("CALToday_BackColor", "CALToday_BackColor"), New System.Data.Common.DataColumnMapping("CALToday_FontFamily", "CALToday_FontFamily"), New System.Data.Common.DataColumnMapping("CALToday_FontSize", "CALToday_FontSize"), New System.Data.Common.DataColumnMapping("CALToday_FontStyle", "CALToday_FontStyle"), New System.Data.Common.DataColumnMapping("CALToday_FontWeight", "CALToday_FontWeight"), New System.Data.Common.DataColumnMapping("CALToday_FontVariant", "CALToday_FontVariant"), New System.Data.Common.DataColumnMapping("CALToday_TextAlign", "CALToday_TextAlign"), New System.Data.Common.DataColumnMapping("CALToday_TextTransformation", "CALToday_TextTransformation"), New System.Data.Common.DataColumnMapping("CALToday_TextDecoration", "CALToday_TextDecoration"), New System.Data.Common.DataColumnMapping("CALToday_BorderColor", "CALToday_BorderColor"), New System.Data.Common.DataColumnMapping("CALToday_BorderWidth", "CALToday_BorderWidth"), New System.Data.Common.DataColumnMapping("CALToday_BorderStyle", "CALToday_BorderStyle"), New System.Data.Common.DataColumnMapping("CALSelectedDay_ForeColor", "CALSelectedDay_ForeColor"), New System.Data.Common.DataColumnMapping("CALSelectedDay_BackColor", "CALSelectedDay_BackColor"), New System.Data.Common.DataColumnMapping("CALSelectedDay_FontFamily", "CALSelectedDay_FontFamily"), New System.Data.Common.DataColumnMapping("CALSelectedDay_FontSize", "CALSelectedDay_FontSize"), New System.Data.Common.DataColumnMapping("CALSelectedDay_FontStyle", "CALSelectedDay_FontStyle"), New System.Data.Common.DataColumnMapping("CALSelectedDay_FontWeight", "CALSelectedDay_FontWeight"), New System.Data.Common.DataColumnMapping("CALSelectedDay_FontVariant", "CALSelectedDay_FontVariant"), New System.Data.Common.DataColumnMapping("CALSelectedDay_TextAlign", "CALSelectedDay_TextAlign"), New System.Data.Common.DataColumnMapping("CALSelectedDay_TextTransformation", "CALSelectedDay_TextTransformation"), New System.Data.Common.DataColumnMapping("CALSelectedDay_TextDecoration", "CALSelectedDay_TextDecoration"), New System.Data.Common.DataColumnMapping("CALSelectedDay_BorderColor", "CALSelectedDay_BorderColor"), New System.Data.Common.DataColumnMapping("CALSelectedDay_BorderWidth", "CALSelectedDay_BorderWidth"), New System.Data.Common.DataColumnMapping("CALSelectedDay_BorderStyle", "CALSelectedDay_BorderStyle")})})
        Me.daEventCalendarStyle.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT ID, CALTitle_ForeColor, CALTitle_BackColor, CALTitle_FontFamily, CALTitle" &
    "_FontSize, CALTitle_FontStyle, CALTitle_FontWeight, CALTitle_FontVariant, CALTit" &
    "le_TextAlign, CALTitle_TextTransformation, CALTitle_TextDecoration, CALTitle_Bor" &
    "derColor, CALTitle_BorderWidth, CALTitle_BorderStyle, CALDayHeader_ForeColor, CA" &
    "LDayHeader_BackColor, CALDayHeader_FontFamily, CALDayHeader_FontSize, CALDayHead" &
    "er_FontStyle, CALDayHeader_FontWeight, CALDayHeader_FontVariant, CALDayHeader_Te" &
    "xtAlign, CALDayHeader_TextTransformation, CALDayHeader_TextDecoration, CALDayHea" &
    "der_BorderColor, CALDayHeader_BorderWidth, CALDayHeader_BorderStyle, CALDay_Fore" &
    "Color, CALDay_BackColor, CALDay_FontFamily, CALDay_FontSize, CALDay_FontStyle, C" &
    "ALDay_FontWeight, CALDay_FontVariant, CALDay_TextAlign, CALDay_TextTransformatio" &
    "n, CALDay_TextDecoration, CALDay_BorderColor, CALDay_BorderWidth, CALDay_BorderS" &
    "tyle, CALWeekendDay_ForeColor, CALWeekendDay_BackColor, CALWeekendDay_FontFamily" &
    ", CALWeekendDay_FontSize, CALWeekendDay_FontStyle, CALWeekendDay_FontWeight, CAL" &
    "WeekendDay_FontVariant, CALWeekendDay_TextAlign, CALWeekendDay_TextTransformatio" &
    "n, CALWeekendDay_TextDecoration, CALWeekendDay_BorderColor, CALWeekendDay_Border" &
    "Width, CALWeekendDay_BorderStyle, CALOtherMonthDay_ForeColor, CALOtherMonthDay_B" &
    "ackColor, CALOtherMonthDay_FontFamily, CALOtherMonthDay_FontSize, CALOtherMonthD" &
    "ay_FontStyle, CALOtherMonthDay_FontWeight, CALOtherMonthDay_FontVariant, CALOthe" &
    "rMonthDay_TextAlign, CALOtherMonthDay_TextTransformation, CALOtherMonthDay_TextD" &
    "ecoration, CALOtherMonthDay_BorderColor, CALOtherMonthDay_BorderWidth, CALOtherM" &
    "onthDay_BorderStyle, ID AS Expr1, CALToday_ForeColor, CALToday_BackColor, CALTod" &
    "ay_FontFamily, CALToday_FontSize, CALToday_FontStyle, CALToday_FontWeight, CALTo" &
    "day_FontVariant, CALToday_TextAlign, CALToday_TextTransformation, CALToday_TextD" &
    "ecoration, CALToday_BorderColor, CALToday_BorderWidth, CALToday_BorderStyle, CAL" &
    "SelectedDay_ForeColor, CALSelectedDay_BackColor, CALSelectedDay_FontFamily, CALS" &
    "electedDay_FontSize, CALSelectedDay_FontStyle, CALSelectedDay_FontWeight, CALSel" &
    "ectedDay_FontVariant, CALSelectedDay_TextAlign, CALSelectedDay_TextTransformatio" &
    "n, CALSelectedDay_TextDecoration, CALSelectedDay_BorderColor, CALSelectedDay_Bor" &
    "derWidth, CALSelectedDay_BorderStyle FROM WebPreferences"
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.CommandText = "INSERT INTO WebPreferences (CALTitle_ForeColor, CALTitle_BackColor, CALTitle_Fon" &
    "tFamily, CALTitle_FontSize, CALTitle_FontStyle, CALTitle_FontWeight, CALTitle_Fo" &
    "ntVariant, CALTitle_TextAlign, CALTitle_TextTransformation, CALTitle_TextDecorat" &
    "ion, CALTitle_BorderColor, CALTitle_BorderWidth, CALTitle_BorderStyle, CALDayHea" &
    "der_ForeColor, CALDayHeader_BackColor, CALDayHeader_FontFamily, CALDayHeader_Fon" &
    "tSize, CALDayHeader_FontStyle, CALDayHeader_FontWeight, CALDayHeader_FontVariant" &
    ", CALDayHeader_TextAlign, CALDayHeader_TextTransformation, CALDayHeader_TextDeco" &
    "ration, CALDayHeader_BorderColor, CALDayHeader_BorderWidth, CALDayHeader_BorderS" &
    "tyle, CALDay_ForeColor, CALDay_BackColor, CALDay_FontFamily, CALDay_FontSize, CA" &
    "LDay_FontStyle, CALDay_FontWeight, CALDay_FontVariant, CALDay_TextAlign, CALDay_" &
    "TextTransformation, CALDay_TextDecoration, CALDay_BorderColor, CALDay_BorderWidt" &
    "h, CALDay_BorderStyle, CALWeekendDay_ForeColor, CALWeekendDay_BackColor, CALWeek" &
    "endDay_FontFamily, CALWeekendDay_FontSize, CALWeekendDay_FontStyle, CALWeekendDa" &
    "y_FontWeight, CALWeekendDay_FontVariant, CALWeekendDay_TextAlign, CALWeekendDay_" &
    "TextTransformation, CALWeekendDay_TextDecoration, CALWeekendDay_BorderColor, CAL" &
    "WeekendDay_BorderWidth, CALWeekendDay_BorderStyle, CALOtherMonthDay_ForeColor, C" &
    "ALOtherMonthDay_BackColor, CALOtherMonthDay_FontFamily, CALOtherMonthDay_FontSiz" &
    "e, CALOtherMonthDay_FontStyle, CALOtherMonthDay_FontWeight, CALOtherMonthDay_Fon" &
    "tVariant, CALOtherMonthDay_TextAlign, CALOtherMonthDay_TextTransformation, CALOt" &
    "herMonthDay_TextDecoration, CALOtherMonthDay_BorderColor, CALOtherMonthDay_Borde" &
    "rWidth, CALOtherMonthDay_BorderStyle, CALToday_ForeColor, CALToday_BackColor, CA" &
    "LToday_FontFamily, CALToday_FontSize, CALToday_FontStyle, CALToday_FontWeight, C" &
    "ALToday_FontVariant, CALToday_TextAlign, CALToday_TextTransformation, CALToday_T" &
    "extDecoration, CALToday_BorderColor, CALToday_BorderWidth, CALToday_BorderStyle," &
    " CALSelectedDay_ForeColor, CALSelectedDay_BackColor, CALSelectedDay_FontFamily, " &
    "CALSelectedDay_FontSize, CALSelectedDay_FontStyle, CALSelectedDay_FontWeight, CA" &
    "LSelectedDay_FontVariant, CALSelectedDay_TextAlign, CALSelectedDay_TextTransform" &
    "ation, CALSelectedDay_TextDecoration, CALSelectedDay_BorderColor, CALSelectedDay" &
    "_BorderWidth, CALSelectedDay_BorderStyle) VALUES (@CALTitle_ForeColor, @CALTitle" &
    "_BackColor, @CALTitle_FontFamily, @CALTitle_FontSize, @CALTitle_FontStyle, @CALT" &
    "itle_FontWeight, @CALTitle_FontVariant, @CALTitle_TextAlign, @CALTitle_TextTrans" &
    "formation, @CALTitle_TextDecoration, @CALTitle_BorderColor, @CALTitle_BorderWidt" &
    "h, @CALTitle_BorderStyle, @CALDayHeader_ForeColor, @CALDayHeader_BackColor, @CAL" &
    "DayHeader_FontFamily, @CALDayHeader_FontSize, @CALDayHeader_FontStyle, @CALDayHe" &
    "ader_FontWeight, @CALDayHeader_FontVariant, @CALDayHeader_TextAlign, @CALDayHead" &
    "er_TextTransformation, @CALDayHeader_TextDecoration, @CALDayHeader_BorderColor, " &
    "@CALDayHeader_BorderWidth, @CALDayHeader_BorderStyle, @CALDay_ForeColor, @CALDay" &
    "_BackColor, @CALDay_FontFamily, @CALDay_FontSize, @CALDay_FontStyle, @CALDay_Fon" &
    "tWeight, @CALDay_FontVariant, @CALDay_TextAlign, @CALDay_TextTransformation, @CA" &
    "LDay_TextDecoration, @CALDay_BorderColor, @CALDay_BorderWidth, @CALDay_BorderSty" &
    "le, @CALWeekendDay_ForeColor, @CALWeekendDay_BackColor, @CALWeekendDay_FontFamil" &
    "y, @CALWeekendDay_FontSize, @CALWeekendDay_FontStyle, @CALWeekendDay_FontWeight," &
    " @CALWeekendDay_FontVariant, @CALWeekendDay_TextAlign, @CALWeekendDay_TextTransf" &
    "ormation, @CALWeekendDay_TextDecoration, @CALWeekendDay_BorderColor, @CALWeekend" &
    "Day_BorderWidth, @CALWeekendDay_BorderStyle, @CALOtherMonthDay_ForeColor, @CALOt" &
    "herMonthDay_BackColor, @CALOtherMonthDay_FontFamily, @CALOtherMonthDay_FontSize," &
    " @CALOtherMonthDay_FontStyle, @CALOtherMonthDay_FontWeight, @CALOtherMonthDay_Fo" &
    "ntVariant, @CALOtherMonthDay_TextAlign, @CALOtherMonthDay_TextTransformation, @C" &
    "ALOtherMonthDay_TextDecoration, @CALOtherMonthDay_BorderColor, @CALOtherMonthDay" &
    "_BorderWidth, @CALOtherMonthDay_BorderStyle, @CALToday_ForeColor, @CALToday_Back" &
    "Color, @CALToday_FontFamily, @CALToday_FontSize, @CALToday_FontStyle, @CALToday_" &
    "FontWeight, @CALToday_FontVariant, @CALToday_TextAlign, @CALToday_TextTransforma" &
    "tion, @CALToday_TextDecoration, @CALToday_BorderColor, @CALToday_BorderWidth, @C" &
    "ALToday_BorderStyle, @CALSelectedDay_ForeColor, @CALSelectedDay_BackColor, @CALS" &
    "electedDay_FontFamily, @CALSelectedDay_FontSize, @CALSelectedDay_FontStyle, @CAL" &
    "SelectedDay_FontWeight, @CALSelectedDay_FontVariant, @CALSelectedDay_TextAlign, " &
    "@CALSelectedDay_TextTransformation, @CALSelectedDay_TextDecoration, @CALSelected" &
    "Day_BorderColor, @CALSelectedDay_BorderWidth, @CALSelectedDay_BorderStyle); SELE" &
    "CT ID, CALTitle_ForeColor, CALTitle_BackColor, CALTitle_FontFamily, CALTitle_Fon" &
    "tSize, CALTitle_FontStyle, CALTitle_FontWeight, CALTitle_FontVariant, CALTitle_T" &
    "extAlign, CALTitle_TextTransformation, CALTitle_TextDecoration, CALTitle_BorderC" &
    "olor, CALTitle_BorderWidth, CALTitle_BorderStyle, CALDayHeader_ForeColor, CALDay" &
    "Header_BackColor, CALDayHeader_FontFamily, CALDayHeader_FontSize, CALDayHeader_F" &
    "ontStyle, CALDayHeader_FontWeight, CALDayHeader_FontVariant, CALDayHeader_TextAl" &
    "ign, CALDayHeader_TextTransformation, CALDayHeader_TextDecoration, CALDayHeader_" &
    "BorderColor, CALDayHeader_BorderWidth, CALDayHeader_BorderStyle, CALDay_ForeColo" &
    "r, CALDay_BackColor, CALDay_FontFamily, CALDay_FontSize, CALDay_FontStyle, CALDa" &
    "y_FontWeight, CALDay_FontVariant, CALDay_TextAlign, CALDay_TextTransformation, C" &
    "ALDay_TextDecoration, CALDay_BorderColor, CALDay_BorderWidth, CALDay_BorderStyle" &
    ", CALWeekendDay_ForeColor, CALWeekendDay_BackColor, CALWeekendDay_FontFamily, CA" &
    "LWeekendDay_FontSize, CALWeekendDay_FontStyle, CALWeekendDay_FontWeight, CALWeek" &
    "endDay_FontVariant, CALWeekendDay_TextAlign, CALWeekendDay_TextTransformation, C" &
    "ALWeekendDay_TextDecoration, CALWeekendDay_BorderColor, CALWeekendDay_BorderWidt" &
    "h, CALWeekendDay_BorderStyle, CALOtherMonthDay_ForeColor, CALOtherMonthDay_BackC" &
    "olor, CALOtherMonthDay_FontFamily, CALOtherMonthDay_FontSize, CALOtherMonthDay_F" &
    "ontStyle, CALOtherMonthDay_FontWeight, CALOtherMonthDay_FontVariant, CALOtherMon" &
    "thDay_TextAlign, CALOtherMonthDay_TextTransformation, CALOtherMonthDay_TextDecor" &
    "ation, CALOtherMonthDay_BorderColor, CALOtherMonthDay_BorderWidth, CALOtherMonth" &
    "Day_BorderStyle, ID AS Expr1, CALToday_ForeColor, CALToday_BackColor, CALToday_F" &
    "ontFamily, CALToday_FontSize, CALToday_FontStyle, CALToday_FontWeight, CALToday_" &
    "FontVariant, CALToday_TextAlign, CALToday_TextTransformation, CALToday_TextDecor" &
    "ation, CALToday_BorderColor, CALToday_BorderWidth, CALToday_BorderStyle, CALSele" &
    "ctedDay_ForeColor, CALSelectedDay_BackColor, CALSelectedDay_FontFamily, CALSelec" &
    "tedDay_FontSize, CALSelectedDay_FontStyle, CALSelectedDay_FontWeight, CALSelecte" &
    "dDay_FontVariant, CALSelectedDay_TextAlign, CALSelectedDay_TextTransformation, C" &
    "ALSelectedDay_TextDecoration, CALSelectedDay_BorderColor, CALSelectedDay_BorderW" &
    "idth, CALSelectedDay_BorderStyle FROM WebPreferences WHERE (ID = SCOPE_IDENTITY(" &
    "))"
        Me.SqlInsertCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CALTitle_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BackColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontSize"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALToday_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALToday_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_BackColor"), New System.Data.SqlClient.SqlParameter("@CALToday_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALToday_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontSize"), New System.Data.SqlClient.SqlParameter("@CALToday_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALToday_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALToday_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALToday_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALToday_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALToday_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderStyle")})
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.CommandText = "UPDATE WebPreferences SET CALTitle_ForeColor = @CALTitle_ForeColor, CALTitle_Bac" &
    "kColor = @CALTitle_BackColor, CALTitle_FontFamily = @CALTitle_FontFamily, CALTit" &
    "le_FontSize = @CALTitle_FontSize, CALTitle_FontStyle = @CALTitle_FontStyle, CALT" &
    "itle_FontWeight = @CALTitle_FontWeight, CALTitle_FontVariant = @CALTitle_FontVar" &
    "iant, CALTitle_TextAlign = @CALTitle_TextAlign, CALTitle_TextTransformation = @C" &
    "ALTitle_TextTransformation, CALTitle_TextDecoration = @CALTitle_TextDecoration, " &
    "CALTitle_BorderColor = @CALTitle_BorderColor, CALTitle_BorderWidth = @CALTitle_B" &
    "orderWidth, CALTitle_BorderStyle = @CALTitle_BorderStyle, CALDayHeader_ForeColor" &
    " = @CALDayHeader_ForeColor, CALDayHeader_BackColor = @CALDayHeader_BackColor, CA" &
    "LDayHeader_FontFamily = @CALDayHeader_FontFamily, CALDayHeader_FontSize = @CALDa" &
    "yHeader_FontSize, CALDayHeader_FontStyle = @CALDayHeader_FontStyle, CALDayHeader" &
    "_FontWeight = @CALDayHeader_FontWeight, CALDayHeader_FontVariant = @CALDayHeader" &
    "_FontVariant, CALDayHeader_TextAlign = @CALDayHeader_TextAlign, CALDayHeader_Tex" &
    "tTransformation = @CALDayHeader_TextTransformation, CALDayHeader_TextDecoration " &
    "= @CALDayHeader_TextDecoration, CALDayHeader_BorderColor = @CALDayHeader_BorderC" &
    "olor, CALDayHeader_BorderWidth = @CALDayHeader_BorderWidth, CALDayHeader_BorderS" &
    "tyle = @CALDayHeader_BorderStyle, CALDay_ForeColor = @CALDay_ForeColor, CALDay_B" &
    "ackColor = @CALDay_BackColor, CALDay_FontFamily = @CALDay_FontFamily, CALDay_Fon" &
    "tSize = @CALDay_FontSize, CALDay_FontStyle = @CALDay_FontStyle, CALDay_FontWeigh" &
    "t = @CALDay_FontWeight, CALDay_FontVariant = @CALDay_FontVariant, CALDay_TextAli" &
    "gn = @CALDay_TextAlign, CALDay_TextTransformation = @CALDay_TextTransformation, " &
    "CALDay_TextDecoration = @CALDay_TextDecoration, CALDay_BorderColor = @CALDay_Bor" &
    "derColor, CALDay_BorderWidth = @CALDay_BorderWidth, CALDay_BorderStyle = @CALDay" &
    "_BorderStyle, CALWeekendDay_ForeColor = @CALWeekendDay_ForeColor, CALWeekendDay_" &
    "BackColor = @CALWeekendDay_BackColor, CALWeekendDay_FontFamily = @CALWeekendDay_" &
    "FontFamily, CALWeekendDay_FontSize = @CALWeekendDay_FontSize, CALWeekendDay_Font" &
    "Style = @CALWeekendDay_FontStyle, CALWeekendDay_FontWeight = @CALWeekendDay_Font" &
    "Weight, CALWeekendDay_FontVariant = @CALWeekendDay_FontVariant, CALWeekendDay_Te" &
    "xtAlign = @CALWeekendDay_TextAlign, CALWeekendDay_TextTransformation = @CALWeeke" &
    "ndDay_TextTransformation, CALWeekendDay_TextDecoration = @CALWeekendDay_TextDeco" &
    "ration, CALWeekendDay_BorderColor = @CALWeekendDay_BorderColor, CALWeekendDay_Bo" &
    "rderWidth = @CALWeekendDay_BorderWidth, CALWeekendDay_BorderStyle = @CALWeekendD" &
    "ay_BorderStyle, CALOtherMonthDay_ForeColor = @CALOtherMonthDay_ForeColor, CALOth" &
    "erMonthDay_BackColor = @CALOtherMonthDay_BackColor, CALOtherMonthDay_FontFamily " &
    "= @CALOtherMonthDay_FontFamily, CALOtherMonthDay_FontSize = @CALOtherMonthDay_Fo" &
    "ntSize, CALOtherMonthDay_FontStyle = @CALOtherMonthDay_FontStyle, CALOtherMonthD" &
    "ay_FontWeight = @CALOtherMonthDay_FontWeight, CALOtherMonthDay_FontVariant = @CA" &
    "LOtherMonthDay_FontVariant, CALOtherMonthDay_TextAlign = @CALOtherMonthDay_TextA" &
    "lign, CALOtherMonthDay_TextTransformation = @CALOtherMonthDay_TextTransformation" &
    ", CALOtherMonthDay_TextDecoration = @CALOtherMonthDay_TextDecoration, CALOtherMo" &
    "nthDay_BorderColor = @CALOtherMonthDay_BorderColor, CALOtherMonthDay_BorderWidth" &
    " = @CALOtherMonthDay_BorderWidth, CALOtherMonthDay_BorderStyle = @CALOtherMonthD" &
    "ay_BorderStyle, CALToday_ForeColor = @CALToday_ForeColor, CALToday_BackColor = @" &
    "CALToday_BackColor, CALToday_FontFamily = @CALToday_FontFamily, CALToday_FontSiz" &
    "e = @CALToday_FontSize, CALToday_FontStyle = @CALToday_FontStyle, CALToday_FontW" &
    "eight = @CALToday_FontWeight, CALToday_FontVariant = @CALToday_FontVariant, CALT" &
    "oday_TextAlign = @CALToday_TextAlign, CALToday_TextTransformation = @CALToday_Te" &
    "xtTransformation, CALToday_TextDecoration = @CALToday_TextDecoration, CALToday_B" &
    "orderColor = @CALToday_BorderColor, CALToday_BorderWidth = @CALToday_BorderWidth" &
    ", CALToday_BorderStyle = @CALToday_BorderStyle, CALSelectedDay_ForeColor = @CALS" &
    "electedDay_ForeColor, CALSelectedDay_BackColor = @CALSelectedDay_BackColor, CALS" &
    "electedDay_FontFamily = @CALSelectedDay_FontFamily, CALSelectedDay_FontSize = @C" &
    "ALSelectedDay_FontSize, CALSelectedDay_FontStyle = @CALSelectedDay_FontStyle, CA" &
    "LSelectedDay_FontWeight = @CALSelectedDay_FontWeight, CALSelectedDay_FontVariant" &
    " = @CALSelectedDay_FontVariant, CALSelectedDay_TextAlign = @CALSelectedDay_TextA" &
    "lign, CALSelectedDay_TextTransformation = @CALSelectedDay_TextTransformation, CA" &
    "LSelectedDay_TextDecoration = @CALSelectedDay_TextDecoration, CALSelectedDay_Bor" &
    "derColor = @CALSelectedDay_BorderColor, CALSelectedDay_BorderWidth = @CALSelecte" &
    "dDay_BorderWidth, CALSelectedDay_BorderStyle = @CALSelectedDay_BorderStyle WHERE" &
    " (ID = @Original_ID); SELECT ID, CALTitle_ForeColor, CALTitle_BackColor, CALTitl" &
    "e_FontFamily, CALTitle_FontSize, CALTitle_FontStyle, CALTitle_FontWeight, CALTit" &
    "le_FontVariant, CALTitle_TextAlign, CALTitle_TextTransformation, CALTitle_TextDe" &
    "coration, CALTitle_BorderColor, CALTitle_BorderWidth, CALTitle_BorderStyle, CALD" &
    "ayHeader_ForeColor, CALDayHeader_BackColor, CALDayHeader_FontFamily, CALDayHeade" &
    "r_FontSize, CALDayHeader_FontStyle, CALDayHeader_FontWeight, CALDayHeader_FontVa" &
    "riant, CALDayHeader_TextAlign, CALDayHeader_TextTransformation, CALDayHeader_Tex" &
    "tDecoration, CALDayHeader_BorderColor, CALDayHeader_BorderWidth, CALDayHeader_Bo" &
    "rderStyle, CALDay_ForeColor, CALDay_BackColor, CALDay_FontFamily, CALDay_FontSiz" &
    "e, CALDay_FontStyle, CALDay_FontWeight, CALDay_FontVariant, CALDay_TextAlign, CA" &
    "LDay_TextTransformation, CALDay_TextDecoration, CALDay_BorderColor, CALDay_Borde" &
    "rWidth, CALDay_BorderStyle, CALWeekendDay_ForeColor, CALWeekendDay_BackColor, CA" &
    "LWeekendDay_FontFamily, CALWeekendDay_FontSize, CALWeekendDay_FontStyle, CALWeek" &
    "endDay_FontWeight, CALWeekendDay_FontVariant, CALWeekendDay_TextAlign, CALWeeken" &
    "dDay_TextTransformation, CALWeekendDay_TextDecoration, CALWeekendDay_BorderColor" &
    ", CALWeekendDay_BorderWidth, CALWeekendDay_BorderStyle, CALOtherMonthDay_ForeCol" &
    "or, CALOtherMonthDay_BackColor, CALOtherMonthDay_FontFamily, CALOtherMonthDay_Fo" &
    "ntSize, CALOtherMonthDay_FontStyle, CALOtherMonthDay_FontWeight, CALOtherMonthDa" &
    "y_FontVariant, CALOtherMonthDay_TextAlign, CALOtherMonthDay_TextTransformation, " &
    "CALOtherMonthDay_TextDecoration, CALOtherMonthDay_BorderColor, CALOtherMonthDay_" &
    "BorderWidth, CALOtherMonthDay_BorderStyle, ID AS Expr1, CALToday_ForeColor, CALT" &
    "oday_BackColor, CALToday_FontFamily, CALToday_FontSize, CALToday_FontStyle, CALT" &
    "oday_FontWeight, CALToday_FontVariant, CALToday_TextAlign, CALToday_TextTransfor" &
    "mation, CALToday_TextDecoration, CALToday_BorderColor, CALToday_BorderWidth, CAL" &
    "Today_BorderStyle, CALSelectedDay_ForeColor, CALSelectedDay_BackColor, CALSelect" &
    "edDay_FontFamily, CALSelectedDay_FontSize, CALSelectedDay_FontStyle, CALSelected" &
    "Day_FontWeight, CALSelectedDay_FontVariant, CALSelectedDay_TextAlign, CALSelecte" &
    "dDay_TextTransformation, CALSelectedDay_TextDecoration, CALSelectedDay_BorderCol" &
    "or, CALSelectedDay_BorderWidth, CALSelectedDay_BorderStyle FROM WebPreferences W" &
    "HERE (ID = @ID)"
        Me.SqlUpdateCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CALTitle_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BackColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontSize"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALTitle_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALTitle_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALTitle_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALTitle_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALTitle_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALTitle_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BackColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontSize"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALDayHeader_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALDayHeader_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALWeekendDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALWeekendDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALOtherMonthDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALOtherMonthDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALToday_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALToday_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_BackColor"), New System.Data.SqlClient.SqlParameter("@CALToday_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALToday_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontSize"), New System.Data.SqlClient.SqlParameter("@CALToday_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALToday_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALToday_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALToday_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALToday_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALToday_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALToday_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALToday_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALToday_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALToday_BorderStyle"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_ForeColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_ForeColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BackColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BackColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontFamily", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontFamily"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontSize", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontSize"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontStyle", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontStyle"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontWeight", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontWeight"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_FontVariant", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_FontVariant"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextAlign", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextAlign"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextTransformation", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextTransformation"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_TextDecoration", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_TextDecoration"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderColor", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderColor"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderWidth", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderWidth"), New System.Data.SqlClient.SqlParameter("@CALSelectedDay_BorderStyle", System.Data.SqlDbType.NVarChar, 0, "CALSelectedDay_BorderStyle"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.CommandText = "DELETE FROM WebPreferences WHERE (ID = @Original_ID)"
        Me.SqlDeleteCommand3.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daWebSettings
        '
        Me.daWebSettings.DeleteCommand = Me.SqlDeleteCommand4
        Me.daWebSettings.InsertCommand = Me.SqlInsertCommand4
        Me.daWebSettings.SelectCommand = Me.SqlSelectCommand4
        Me.daWebSettings.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebSettings", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("SettingsType", "SettingsType"), New System.Data.Common.DataColumnMapping("DIR_HighlightBoxColor", "DIR_HighlightBoxColor"), New System.Data.Common.DataColumnMapping("DIR_Format", "DIR_Format"), New System.Data.Common.DataColumnMapping("DIR_MessageFont", "DIR_MessageFont"), New System.Data.Common.DataColumnMapping("DIR_IRReportCode", "DIR_IRReportCode"), New System.Data.Common.DataColumnMapping("DIR_GenericAdBanner", "DIR_GenericAdBanner"), New System.Data.Common.DataColumnMapping("DIR_Border", "DIR_Border"), New System.Data.Common.DataColumnMapping("DIR_EmailFooter", "DIR_EmailFooter"), New System.Data.Common.DataColumnMapping("DIR_MessagFontSize", "DIR_MessagFontSize"), New System.Data.Common.DataColumnMapping("DIR_ShowURL", "DIRShowURL"), New System.Data.Common.DataColumnMapping("DIR_ShowMessage", "DIRShowMessage"), New System.Data.Common.DataColumnMapping("DIR_ShowEmail", "DIRShowEmail"), New System.Data.Common.DataColumnMapping("DIR_ShowFax", "DIRShowFax"), New System.Data.Common.DataColumnMapping("DIR_ShowAllRep", "DIRShowAllRep"), New System.Data.Common.DataColumnMapping("DIR_ShowRepPersonalEmail", "DIRShowRepPersonalEmail"), New System.Data.Common.DataColumnMapping("DIR_ShowMapLink", "DIRShowMapLink"), New System.Data.Common.DataColumnMapping("DIR_ShowMemberSince", "DIRShowMemberSince"), New System.Data.Common.DataColumnMapping("DIR_ShowNewMemIconDays", "DIRShowNewMemIconDays"), New System.Data.Common.DataColumnMapping("DIR_RotateMembers", "DIR_RotateMembers"), New System.Data.Common.DataColumnMapping("DIR_ShowPhone", "DIRShowPhone"), New System.Data.Common.DataColumnMapping("DIR_ShowPhone2", "DIRShowPhone2"), New System.Data.Common.DataColumnMapping("DIR_ShowAllCategories", "DIRShowAllCategories"), New System.Data.Common.DataColumnMapping("DIR_ShowMainRepOnly", "DIRShowMainRepOnly"), New System.Data.Common.DataColumnMapping("DIR_HyperlinkMainRepEmail", "DIR_HyperlinkMainRepEmail"), New System.Data.Common.DataColumnMapping("DIR_NewForDays", "DIR_NewForDays"), New System.Data.Common.DataColumnMapping("DIR_NewIconURL", "DIR_NewIconURL"), New System.Data.Common.DataColumnMapping("DIR_NewIconImageName", "DIR_NewIconImageName"), New System.Data.Common.DataColumnMapping("DIR_MemberWebSiteTarget", "DIR_MemberWebSiteTarget"), New System.Data.Common.DataColumnMapping("DIR_MapImage", "DIR_MapImage"), New System.Data.Common.DataColumnMapping("DIR_MapFormat", "DIR_MapFormat"), New System.Data.Common.DataColumnMapping("DIR_MapFormatLegacyCode", "DIR_MapFormatLegacyCode"), New System.Data.Common.DataColumnMapping("DIR_MinReferralsForReport", "DIR_MinReferralsForReport"), New System.Data.Common.DataColumnMapping("DIR_DefaultReferralReportDays", "DIR_DefaultReferralReportDays"), New System.Data.Common.DataColumnMapping("MO_AdminEmail", "MO_AdminEmail"), New System.Data.Common.DataColumnMapping("MO_AdminPhone", "MO_AdminPhone"), New System.Data.Common.DataColumnMapping("MO_InfoURL", "MO_InfoURL"), New System.Data.Common.DataColumnMapping("MO_PaymentNotifyEmail", "MO_PaymentNotifyEmail"), New System.Data.Common.DataColumnMapping("MO_LogoURLGoodMembers", "MO_LogoURLGoodMembers"), New System.Data.Common.DataColumnMapping("MO_LogoURLBadMembers", "MO_LogoURLBadMembers"), New System.Data.Common.DataColumnMapping("MO_KeepLoginCookieDays", "MO_KeepLoginCookieDays"), New System.Data.Common.DataColumnMapping("MO_EnableWhosWho", "MO_EnableWhosWho"), New System.Data.Common.DataColumnMapping("MO_EnableMOCalendar", "MO_EnableMOCalendar"), New System.Data.Common.DataColumnMapping("MO_EnableNews", "MO_EnableNews"), New System.Data.Common.DataColumnMapping("MO_AllowProfileUpdate", "MO_AllowProfileUpdate"), New System.Data.Common.DataColumnMapping("MO_AllowCouponUpdate", "MO_AllowCouponUpdate"), New System.Data.Common.DataColumnMapping("MO_AllowDuesPayOnline", "MO_AllowDuesPayOnline"), New System.Data.Common.DataColumnMapping("MO_PortalMessage", "MO_PortalMessage"), New System.Data.Common.DataColumnMapping("CPN_ModuleName", "CPN_ModuleName"), New System.Data.Common.DataColumnMapping("CPN_AdminEmail", "CPN_AdminEmail"), New System.Data.Common.DataColumnMapping("CPN_AdminPhone", "CPN_AdminPhone"), New System.Data.Common.DataColumnMapping("CPN_InfoURL", "CPN_InfoURL"), New System.Data.Common.DataColumnMapping("CPN_ApprovalRequired", "CPN_ApprovalRequired"), New System.Data.Common.DataColumnMapping("CPN_Icon", "CPN_Icon"), New System.Data.Common.DataColumnMapping("COMCAL_AdminEmail", "COMCAL_AdminEmail"), New System.Data.Common.DataColumnMapping("COMCAL_AdminPhone", "COMCAL_AdminPhone"), New System.Data.Common.DataColumnMapping("COMCAL_InfoURL", "COMCAL_InfoURL"), New System.Data.Common.DataColumnMapping("COMCAL_AllowEventCategorySelect", "COMCAL_AllowEventCategorySelect"), New System.Data.Common.DataColumnMapping("COMCAL_AllowEventSponsorSelect", "COMCAL_AllowEventSponsorSelect"), New System.Data.Common.DataColumnMapping("COMCAL_AllowUsersToAcceptReg", "COMCAL_AllowUsersToAcceptReg"), New System.Data.Common.DataColumnMapping("COMCAL_AllowUsersToSetRelLink", "COMCAL_AllowUsersToSetRelLink"), New System.Data.Common.DataColumnMapping("COMCAL_SendUserEventApprovalEmail", "COMCAL_SendUserEventApprovalEmail"), New System.Data.Common.DataColumnMapping("COMCAL_NotifyCalAdminOnSubmit", "COMCAL_NotifyCalAdminOnSubmit"), New System.Data.Common.DataColumnMapping("COMCAL_SubmitLoginsForApproval", "COMCAL_SubmitLoginsForApproval"), New System.Data.Common.DataColumnMapping("ECOM_AdminEmail", "ECOM_AdminEmail"), New System.Data.Common.DataColumnMapping("ECOM_AdminPhone", "ECOM_AdminPhone"), New System.Data.Common.DataColumnMapping("ECOM_InfoURL", "ECOM_InfoURL"), New System.Data.Common.DataColumnMapping("ECOM_Password", "ECOM_Password"), New System.Data.Common.DataColumnMapping("ECOM_CCEmail", "ECOM_CCEmail"), New System.Data.Common.DataColumnMapping("ECOM_AllowCanadaShipping", "ECOM_AllowCanadaShipping"), New System.Data.Common.DataColumnMapping("ECOM_AllowUSMBShipping", "ECOM_AllowUSMBShipping"), New System.Data.Common.DataColumnMapping("ECOM_AcceptVisa", "ECOM_AcceptVisa"), New System.Data.Common.DataColumnMapping("ECOM_AcceptMastercard", "ECOM_AcceptMastercard"), New System.Data.Common.DataColumnMapping("ECOM_AcceptAmex", "ECOM_AcceptAmex"), New System.Data.Common.DataColumnMapping("ECOM_AcceptJapaneseCC", "ECOM_AcceptJapaneseCC"), New System.Data.Common.DataColumnMapping("ECOM_TPNClientCode", "ECOM_TPNClientCode"), New System.Data.Common.DataColumnMapping("BC_AdminEmail", "BC_AdminEmail"), New System.Data.Common.DataColumnMapping("BC_AdminPhone", "BC_AdminPhone"), New System.Data.Common.DataColumnMapping("BC_InfoURL", "BC_InfoURL"), New System.Data.Common.DataColumnMapping("BC_ModuleName", "BC_ModuleName"), New System.Data.Common.DataColumnMapping("BC_RequireApprovalOnSubmit", "BC_RequireApprovalOnSubmit"), New System.Data.Common.DataColumnMapping("BC_RequireApprovalOnAllResponses", "BC_RequireApprovalOnAllResponses"), New System.Data.Common.DataColumnMapping("BC_AllowDocUpload", "BC_AllowDocUpload"), New System.Data.Common.DataColumnMapping("BC_CategoryFreeForm", "BC_CategoryFreeForm"), New System.Data.Common.DataColumnMapping("BC_URL", "BC_URL"), New System.Data.Common.DataColumnMapping("EMAIL_UnsubscribeEmail", "EMAIL_UnsubscribeEmail"), New System.Data.Common.DataColumnMapping("FD_EmailMessage", "FD_EmailMessage"), New System.Data.Common.DataColumnMapping("FD_MemberEmailMessage", "FD_MemberEmailMessage"), New System.Data.Common.DataColumnMapping("BANNER_EnableRandomRotate", "BANNER_EnableRandomRotate"), New System.Data.Common.DataColumnMapping("DIR_EmailImage", "DIR_EmailImage"), New System.Data.Common.DataColumnMapping("DIR_EmailForm", "DIR_EmailForm"), New System.Data.Common.DataColumnMapping("DIR_IncludeListingDescrInSearch", "DIR_IncludeListingDescrInSearch"), New System.Data.Common.DataColumnMapping("DIR_AllowAnyActiveListingInDirectory", "DIR_AllowAnyActiveListingInDirectory"), New System.Data.Common.DataColumnMapping("DIR_IncludeBusinessListingInCategoryKeywordSearch", "DIR_IncludeBusinessListingInCategoryKeywordSearch"), New System.Data.Common.DataColumnMapping("CPN_ShowCategory", "CPNShowCategory")})})
        Me.daWebSettings.UpdateCommand = Me.SqlUpdateCommand4
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT ID, SettingsType, DIR_HighlightBoxColor, DIR_Format, DIR_MessageFont, DIR" &
    "_IRReportCode, DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, DIR_MessagFontS" &
    "ize, DIR_ShowURL, DIR_ShowMessage, DIR_ShowEmail, DIR_ShowFax, DIR_ShowAllRep, D" &
    "IR_ShowRepPersonalEmail, DIR_ShowMapLink, DIR_ShowMemberSince, DIR_ShowNewMemIco" &
    "nDays, DIR_RotateMembers, DIR_ShowPhone, DIR_ShowPhone2, DIR_ShowAllCategories, " &
    "DIR_ShowMainRepOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, DIR_NewIconURL, " &
    "DIR_NewIconImageName, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_MapFormat, DIR_" &
    "MapFormatLegacyCode, DIR_MinReferralsForReport, DIR_DefaultReferralReportDays, M" &
    "O_AdminEmail, MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, MO_LogoURLGoodMe" &
    "mbers, MO_LogoURLBadMembers, MO_KeepLoginCookieDays, MO_EnableWhosWho, MO_Enable" &
    "MOCalendar, MO_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponUpdate, MO_Allow" &
    "DuesPayOnline, MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, CPN_AdminPhone," &
    " CPN_InfoURL, CPN_ApprovalRequired, CPN_Icon, COMCAL_AdminEmail, COMCAL_AdminPho" &
    "ne, COMCAL_InfoURL, COMCAL_AllowEventCategorySelect, COMCAL_AllowEventSponsorSel" &
    "ect, COMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink, COMCAL_SendUse" &
    "rEventApprovalEmail, COMCAL_NotifyCalAdminOnSubmit, COMCAL_SubmitLoginsForApprov" &
    "al, ECOM_AdminEmail, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password, ECOM_CCEmail," &
    " ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVisa, ECOM_AcceptM" &
    "astercard, ECOM_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_TPNClientCode, BC_AdminE" &
    "mail, BC_AdminPhone, BC_InfoURL, BC_ModuleName, BC_RequireApprovalOnSubmit, BC_R" &
    "equireApprovalOnAllResponses, BC_AllowDocUpload, BC_CategoryFreeForm, BC_URL, EM" &
    "AIL_UnsubscribeEmail, FD_EmailMessage, FD_MemberEmailMessage, BANNER_EnableRando" &
    "mRotate, DIR_EmailImage, DIR_EmailForm, DIR_IncludeListingDescrInSearch, DIR_All" &
    "owAnyActiveListingInDirectory, DIR_IncludeBusinessListingInCategoryKeywordSearch" &
    ", CPN_ShowCategory FROM WebSettings"
        '
        'SqlInsertCommand4
        '
        Me.SqlInsertCommand4.CommandText = "INSERT INTO WebSettings (SettingsType, DIR_HighlightBoxColor, DIR_Format, DIR_Me" &
    "ssageFont, DIR_IRReportCode, DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, D" &
    "IR_MessagFontSize, DIR_ShowURL, DIR_ShowMessage, DIR_ShowEmail, DIR_ShowFax, DIR" &
    "_ShowAllRep, DIR_ShowRepPersonalEmail, DIR_ShowMapLink, DIR_ShowMemberSince, DIR" &
    "_ShowNewMemIconDays, DIR_RotateMembers, DIR_ShowPhone, DIR_ShowPhone2, DIR_ShowA" &
    "llCategories, DIR_ShowMainRepOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, DI" &
    "R_NewIconURL, DIR_NewIconImageName, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_M" &
    "apFormat, DIR_MapFormatLegacyCode, DIR_MinReferralsForReport, DIR_DefaultReferra" &
    "lReportDays, MO_AdminEmail, MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, MO" &
    "_LogoURLGoodMembers, MO_LogoURLBadMembers, MO_KeepLoginCookieDays, MO_EnableWhos" &
    "Who, MO_EnableMOCalendar, MO_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponUp" &
    "date, MO_AllowDuesPayOnline, MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, C" &
    "PN_AdminPhone, CPN_InfoURL, CPN_ApprovalRequired, CPN_Icon, COMCAL_AdminEmail, C" &
    "OMCAL_AdminPhone, COMCAL_InfoURL, COMCAL_AllowEventCategorySelect, COMCAL_AllowE" &
    "ventSponsorSelect, COMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink, " &
    "COMCAL_SendUserEventApprovalEmail, COMCAL_NotifyCalAdminOnSubmit, COMCAL_SubmitL" &
    "oginsForApproval, ECOM_AdminEmail, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password," &
    " ECOM_CCEmail, ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVisa" &
    ", ECOM_AcceptMastercard, ECOM_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_TPNClientC" &
    "ode, BC_AdminEmail, BC_AdminPhone, BC_InfoURL, BC_ModuleName, BC_RequireApproval" &
    "OnSubmit, BC_RequireApprovalOnAllResponses, BC_AllowDocUpload, BC_CategoryFreeFo" &
    "rm, BC_URL, EMAIL_UnsubscribeEmail, FD_EmailMessage, FD_MemberEmailMessage, BANN" &
    "ER_EnableRandomRotate, DIR_EmailImage, DIR_EmailForm, DIR_IncludeListingDescrInS" &
    "earch, DIR_AllowAnyActiveListingInDirectory, DIR_IncludeBusinessListingInCategor" &
    "yKeywordSearch, CPN_ShowCategory) VALUES (@SettingsType, @DIR_HighlightBoxColor," &
    " @DIR_Format, @DIR_MessageFont, @DIR_IRReportCode, @DIR_GenericAdBanner, @DIR_Bo" &
    "rder, @DIR_EmailFooter, @DIR_MessagFontSize, @DIR_ShowURL, @DIR_ShowMessage, @DI" &
    "R_ShowEmail, @DIR_ShowFax, @DIR_ShowAllRep, @DIR_ShowRepPersonalEmail, @DIR_Show" &
    "MapLink, @DIR_ShowMemberSince, @DIR_ShowNewMemIconDays, @DIR_RotateMembers, @DIR" &
    "_ShowPhone, @DIR_ShowPhone2, @DIR_ShowAllCategories, @DIR_ShowMainRepOnly, @DIR_" &
    "HyperlinkMainRepEmail, @DIR_NewForDays, @DIR_NewIconURL, @DIR_NewIconImageName, " &
    "@DIR_MemberWebSiteTarget, @DIR_MapImage, @DIR_MapFormat, @DIR_MapFormatLegacyCod" &
    "e, @DIR_MinReferralsForReport, @DIR_DefaultReferralReportDays, @MO_AdminEmail, @" &
    "MO_AdminPhone, @MO_InfoURL, @MO_PaymentNotifyEmail, @MO_LogoURLGoodMembers, @MO_" &
    "LogoURLBadMembers, @MO_KeepLoginCookieDays, @MO_EnableWhosWho, @MO_EnableMOCalen" &
    "dar, @MO_EnableNews, @MO_AllowProfileUpdate, @MO_AllowCouponUpdate, @MO_AllowDue" &
    "sPayOnline, @MO_PortalMessage, @CPN_ModuleName, @CPN_AdminEmail, @CPN_AdminPhone" &
    ", @CPN_InfoURL, @CPN_ApprovalRequired, @CPN_Icon, @COMCAL_AdminEmail, @COMCAL_Ad" &
    "minPhone, @COMCAL_InfoURL, @COMCAL_AllowEventCategorySelect, @COMCAL_AllowEventS" &
    "ponsorSelect, @COMCAL_AllowUsersToAcceptReg, @COMCAL_AllowUsersToSetRelLink, @CO" &
    "MCAL_SendUserEventApprovalEmail, @COMCAL_NotifyCalAdminOnSubmit, @COMCAL_SubmitL" &
    "oginsForApproval, @ECOM_AdminEmail, @ECOM_AdminPhone, @ECOM_InfoURL, @ECOM_Passw" &
    "ord, @ECOM_CCEmail, @ECOM_AllowCanadaShipping, @ECOM_AllowUSMBShipping, @ECOM_Ac" &
    "ceptVisa, @ECOM_AcceptMastercard, @ECOM_AcceptAmex, @ECOM_AcceptJapaneseCC, @ECO" &
    "M_TPNClientCode, @BC_AdminEmail, @BC_AdminPhone, @BC_InfoURL, @BC_ModuleName, @B" &
    "C_RequireApprovalOnSubmit, @BC_RequireApprovalOnAllResponses, @BC_AllowDocUpload" &
    ", @BC_CategoryFreeForm, @BC_URL, @EMAIL_UnsubscribeEmail, @FD_EmailMessage, @FD_" &
    "MemberEmailMessage, @BANNER_EnableRandomRotate, @DIR_EmailImage, @DIR_EmailForm," &
    " @DIR_IncludeListingDescrInSearch, @DIR_AllowAnyActiveListingInDirectory, @DIR_I" &
    "ncludeBusinessListingInCategoryKeywordSearch, @CPN_ShowCategory); SELECT ID, Set" &
    "tingsType, DIR_HighlightBoxColor, DIR_Format, DIR_MessageFont, DIR_IRReportCode," &
    " DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, DIR_MessagFontSize, DIR_ShowU" &
    "RL, DIR_ShowMessage, DIR_ShowEmail, DIR_ShowFax, DIR_ShowAllRep, DIR_ShowRepPers" &
    "onalEmail, DIR_ShowMapLink, DIR_ShowMemberSince, DIR_ShowNewMemIconDays, DIR_Rot" &
    "ateMembers, DIR_ShowPhone, DIR_ShowPhone2, DIR_ShowAllCategories, DIR_ShowMainRe" &
    "pOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, DIR_NewIconURL, DIR_NewIconIma" &
    "geName, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_MapFormat, DIR_MapFormatLegac" &
    "yCode, DIR_MinReferralsForReport, DIR_DefaultReferralReportDays, MO_AdminEmail, " &
    "MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, MO_LogoURLGoodMembers, MO_Logo" &
    "URLBadMembers, MO_KeepLoginCookieDays, MO_EnableWhosWho, MO_EnableMOCalendar, MO" &
    "_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponUpdate, MO_AllowDuesPayOnline," &
    " MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, CPN_AdminPhone, CPN_InfoURL, " &
    "CPN_ApprovalRequired, CPN_Icon, COMCAL_AdminEmail, COMCAL_AdminPhone, COMCAL_Inf" &
    "oURL, COMCAL_AllowEventCategorySelect, COMCAL_AllowEventSponsorSelect, COMCAL_Al" &
    "lowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink, COMCAL_SendUserEventApproval" &
    "Email, COMCAL_NotifyCalAdminOnSubmit, COMCAL_SubmitLoginsForApproval, ECOM_Admin" &
    "Email, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password, ECOM_CCEmail, ECOM_AllowCan" &
    "adaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVisa, ECOM_AcceptMastercard, ECO" &
    "M_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_TPNClientCode, BC_AdminEmail, BC_Admin" &
    "Phone, BC_InfoURL, BC_ModuleName, BC_RequireApprovalOnSubmit, BC_RequireApproval" &
    "OnAllResponses, BC_AllowDocUpload, BC_CategoryFreeForm, BC_URL, EMAIL_Unsubscrib" &
    "eEmail, FD_EmailMessage, FD_MemberEmailMessage, BANNER_EnableRandomRotate, DIR_E" &
    "mailImage, DIR_EmailForm, DIR_IncludeListingDescrInSearch, DIR_AllowAnyActiveLis" &
    "tingInDirectory, DIR_IncludeBusinessListingInCategoryKeywordSearch, CPN_ShowCate" &
    "gory FROM WebSettings WHERE (ID = SCOPE_IDENTITY())"
        Me.SqlInsertCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SettingsType", System.Data.SqlDbType.NVarChar, 0, "SettingsType"), New System.Data.SqlClient.SqlParameter("@DIR_HighlightBoxColor", System.Data.SqlDbType.NVarChar, 0, "DIR_HighlightBoxColor"), New System.Data.SqlClient.SqlParameter("@DIR_Format", System.Data.SqlDbType.NVarChar, 0, "DIR_Format"), New System.Data.SqlClient.SqlParameter("@DIR_MessageFont", System.Data.SqlDbType.NVarChar, 0, "DIR_MessageFont"), New System.Data.SqlClient.SqlParameter("@DIR_IRReportCode", System.Data.SqlDbType.NVarChar, 0, "DIR_IRReportCode"), New System.Data.SqlClient.SqlParameter("@DIR_GenericAdBanner", System.Data.SqlDbType.NVarChar, 0, "DIR_GenericAdBanner"), New System.Data.SqlClient.SqlParameter("@DIR_Border", System.Data.SqlDbType.Int, 4, "DIR_Border"), New System.Data.SqlClient.SqlParameter("@DIR_EmailFooter", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailFooter"), New System.Data.SqlClient.SqlParameter("@DIR_MessagFontSize", System.Data.SqlDbType.NVarChar, 0, "DIR_MessagFontSize"), New System.Data.SqlClient.SqlParameter("@DIR_ShowURL", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowURL"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMessage", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMessage"), New System.Data.SqlClient.SqlParameter("@DIR_ShowEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowEmail"), New System.Data.SqlClient.SqlParameter("@DIR_ShowFax", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowFax"), New System.Data.SqlClient.SqlParameter("@DIR_ShowAllRep", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowAllRep"), New System.Data.SqlClient.SqlParameter("@DIR_ShowRepPersonalEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowRepPersonalEmail"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMapLink", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMapLink"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMemberSince", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMemberSince"), New System.Data.SqlClient.SqlParameter("@DIR_ShowNewMemIconDays", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowNewMemIconDays"), New System.Data.SqlClient.SqlParameter("@DIR_RotateMembers", System.Data.SqlDbType.NVarChar, 0, "DIR_RotateMembers"), New System.Data.SqlClient.SqlParameter("@DIR_ShowPhone", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowPhone"), New System.Data.SqlClient.SqlParameter("@DIR_ShowPhone2", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowPhone2"), New System.Data.SqlClient.SqlParameter("@DIR_ShowAllCategories", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowAllCategories"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMainRepOnly", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMainRepOnly"), New System.Data.SqlClient.SqlParameter("@DIR_HyperlinkMainRepEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_HyperlinkMainRepEmail"), New System.Data.SqlClient.SqlParameter("@DIR_NewForDays", System.Data.SqlDbType.NVarChar, 0, "DIR_NewForDays"), New System.Data.SqlClient.SqlParameter("@DIR_NewIconURL", System.Data.SqlDbType.NVarChar, 0, "DIR_NewIconURL"), New System.Data.SqlClient.SqlParameter("@DIR_NewIconImageName", System.Data.SqlDbType.NVarChar, 0, "DIR_NewIconImageName"), New System.Data.SqlClient.SqlParameter("@DIR_MemberWebSiteTarget", System.Data.SqlDbType.NVarChar, 0, "DIR_MemberWebSiteTarget"), New System.Data.SqlClient.SqlParameter("@DIR_MapImage", System.Data.SqlDbType.NVarChar, 0, "DIR_MapImage"), New System.Data.SqlClient.SqlParameter("@DIR_MapFormat", System.Data.SqlDbType.NVarChar, 0, "DIR_MapFormat"), New System.Data.SqlClient.SqlParameter("@DIR_MapFormatLegacyCode", System.Data.SqlDbType.NVarChar, 0, "DIR_MapFormatLegacyCode"), New System.Data.SqlClient.SqlParameter("@DIR_MinReferralsForReport", System.Data.SqlDbType.NVarChar, 0, "DIR_MinReferralsForReport"), New System.Data.SqlClient.SqlParameter("@DIR_DefaultReferralReportDays", System.Data.SqlDbType.NVarChar, 0, "DIR_DefaultReferralReportDays"), New System.Data.SqlClient.SqlParameter("@MO_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "MO_AdminEmail"), New System.Data.SqlClient.SqlParameter("@MO_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "MO_AdminPhone"), New System.Data.SqlClient.SqlParameter("@MO_InfoURL", System.Data.SqlDbType.NVarChar, 0, "MO_InfoURL"), New System.Data.SqlClient.SqlParameter("@MO_PaymentNotifyEmail", System.Data.SqlDbType.NVarChar, 0, "MO_PaymentNotifyEmail"), New System.Data.SqlClient.SqlParameter("@MO_LogoURLGoodMembers", System.Data.SqlDbType.NVarChar, 0, "MO_LogoURLGoodMembers"), New System.Data.SqlClient.SqlParameter("@MO_LogoURLBadMembers", System.Data.SqlDbType.NVarChar, 0, "MO_LogoURLBadMembers"), New System.Data.SqlClient.SqlParameter("@MO_KeepLoginCookieDays", System.Data.SqlDbType.NVarChar, 0, "MO_KeepLoginCookieDays"), New System.Data.SqlClient.SqlParameter("@MO_EnableWhosWho", System.Data.SqlDbType.NVarChar, 0, "MO_EnableWhosWho"), New System.Data.SqlClient.SqlParameter("@MO_EnableMOCalendar", System.Data.SqlDbType.NVarChar, 0, "MO_EnableMOCalendar"), New System.Data.SqlClient.SqlParameter("@MO_EnableNews", System.Data.SqlDbType.NVarChar, 0, "MO_EnableNews"), New System.Data.SqlClient.SqlParameter("@MO_AllowProfileUpdate", System.Data.SqlDbType.Bit, 1, "MO_AllowProfileUpdate"), New System.Data.SqlClient.SqlParameter("@MO_AllowCouponUpdate", System.Data.SqlDbType.Bit, 1, "MO_AllowCouponUpdate"), New System.Data.SqlClient.SqlParameter("@MO_AllowDuesPayOnline", System.Data.SqlDbType.NVarChar, 0, "MO_AllowDuesPayOnline"), New System.Data.SqlClient.SqlParameter("@MO_PortalMessage", System.Data.SqlDbType.NVarChar, 0, "MO_PortalMessage"), New System.Data.SqlClient.SqlParameter("@CPN_ModuleName", System.Data.SqlDbType.NVarChar, 0, "CPN_ModuleName"), New System.Data.SqlClient.SqlParameter("@CPN_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "CPN_AdminEmail"), New System.Data.SqlClient.SqlParameter("@CPN_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "CPN_AdminPhone"), New System.Data.SqlClient.SqlParameter("@CPN_InfoURL", System.Data.SqlDbType.NVarChar, 0, "CPN_InfoURL"), New System.Data.SqlClient.SqlParameter("@CPN_ApprovalRequired", System.Data.SqlDbType.NVarChar, 0, "CPN_ApprovalRequired"), New System.Data.SqlClient.SqlParameter("@CPN_Icon", System.Data.SqlDbType.NVarChar, 0, "CPN_Icon"), New System.Data.SqlClient.SqlParameter("@COMCAL_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AdminEmail"), New System.Data.SqlClient.SqlParameter("@COMCAL_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AdminPhone"), New System.Data.SqlClient.SqlParameter("@COMCAL_InfoURL", System.Data.SqlDbType.NVarChar, 0, "COMCAL_InfoURL"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowEventCategorySelect", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowEventCategorySelect"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowEventSponsorSelect", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowEventSponsorSelect"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowUsersToAcceptReg", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowUsersToAcceptReg"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowUsersToSetRelLink", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowUsersToSetRelLink"), New System.Data.SqlClient.SqlParameter("@COMCAL_SendUserEventApprovalEmail", System.Data.SqlDbType.NVarChar, 0, "COMCAL_SendUserEventApprovalEmail"), New System.Data.SqlClient.SqlParameter("@COMCAL_NotifyCalAdminOnSubmit", System.Data.SqlDbType.NVarChar, 0, "COMCAL_NotifyCalAdminOnSubmit"), New System.Data.SqlClient.SqlParameter("@COMCAL_SubmitLoginsForApproval", System.Data.SqlDbType.NVarChar, 0, "COMCAL_SubmitLoginsForApproval"), New System.Data.SqlClient.SqlParameter("@ECOM_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "ECOM_AdminEmail"), New System.Data.SqlClient.SqlParameter("@ECOM_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "ECOM_AdminPhone"), New System.Data.SqlClient.SqlParameter("@ECOM_InfoURL", System.Data.SqlDbType.NVarChar, 0, "ECOM_InfoURL"), New System.Data.SqlClient.SqlParameter("@ECOM_Password", System.Data.SqlDbType.NVarChar, 0, "ECOM_Password"), New System.Data.SqlClient.SqlParameter("@ECOM_CCEmail", System.Data.SqlDbType.NVarChar, 0, "ECOM_CCEmail"), New System.Data.SqlClient.SqlParameter("@ECOM_AllowCanadaShipping", System.Data.SqlDbType.NVarChar, 0, "ECOM_AllowCanadaShipping"), New System.Data.SqlClient.SqlParameter("@ECOM_AllowUSMBShipping", System.Data.SqlDbType.NVarChar, 0, "ECOM_AllowUSMBShipping"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptVisa", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptVisa"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptMastercard", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptMastercard"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptAmex", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptAmex"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptJapaneseCC", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptJapaneseCC"), New System.Data.SqlClient.SqlParameter("@ECOM_TPNClientCode", System.Data.SqlDbType.NVarChar, 0, "ECOM_TPNClientCode"), New System.Data.SqlClient.SqlParameter("@BC_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "BC_AdminEmail"), New System.Data.SqlClient.SqlParameter("@BC_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "BC_AdminPhone"), New System.Data.SqlClient.SqlParameter("@BC_InfoURL", System.Data.SqlDbType.NVarChar, 0, "BC_InfoURL"), New System.Data.SqlClient.SqlParameter("@BC_ModuleName", System.Data.SqlDbType.NVarChar, 0, "BC_ModuleName"), New System.Data.SqlClient.SqlParameter("@BC_RequireApprovalOnSubmit", System.Data.SqlDbType.NVarChar, 0, "BC_RequireApprovalOnSubmit"), New System.Data.SqlClient.SqlParameter("@BC_RequireApprovalOnAllResponses", System.Data.SqlDbType.NVarChar, 0, "BC_RequireApprovalOnAllResponses"), New System.Data.SqlClient.SqlParameter("@BC_AllowDocUpload", System.Data.SqlDbType.NVarChar, 0, "BC_AllowDocUpload"), New System.Data.SqlClient.SqlParameter("@BC_CategoryFreeForm", System.Data.SqlDbType.NVarChar, 0, "BC_CategoryFreeForm"), New System.Data.SqlClient.SqlParameter("@BC_URL", System.Data.SqlDbType.NVarChar, 0, "BC_URL"), New System.Data.SqlClient.SqlParameter("@EMAIL_UnsubscribeEmail", System.Data.SqlDbType.NVarChar, 0, "EMAIL_UnsubscribeEmail"), New System.Data.SqlClient.SqlParameter("@FD_EmailMessage", System.Data.SqlDbType.NVarChar, 0, "FD_EmailMessage"), New System.Data.SqlClient.SqlParameter("@FD_MemberEmailMessage", System.Data.SqlDbType.NVarChar, 0, "FD_MemberEmailMessage"), New System.Data.SqlClient.SqlParameter("@BANNER_EnableRandomRotate", System.Data.SqlDbType.NVarChar, 0, "BANNER_EnableRandomRotate"), New System.Data.SqlClient.SqlParameter("@DIR_EmailImage", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailImage"), New System.Data.SqlClient.SqlParameter("@DIR_EmailForm", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailForm"), New System.Data.SqlClient.SqlParameter("@DIR_IncludeListingDescrInSearch", System.Data.SqlDbType.NVarChar, 0, "DIR_IncludeListingDescrInSearch"), New System.Data.SqlClient.SqlParameter("@DIR_AllowAnyActiveListingInDirectory", System.Data.SqlDbType.NVarChar, 0, "DIR_AllowAnyActiveListingInDirectory"), New System.Data.SqlClient.SqlParameter("@DIR_IncludeBusinessListingInCategoryKeywordSearch", System.Data.SqlDbType.NVarChar, 0, "DIR_IncludeBusinessListingInCategoryKeywordSearch"), New System.Data.SqlClient.SqlParameter("@CPN_ShowCategory", System.Data.SqlDbType.NVarChar, 0, "CPN_ShowCategory")})
        '
        'SqlUpdateCommand4
        '
        Me.SqlUpdateCommand4.CommandText = "UPDATE WebSettings SET SettingsType = @SettingsType, DIR_HighlightBoxColor = @DI" &
    "R_HighlightBoxColor, DIR_Format = @DIR_Format, DIR_MessageFont = @DIR_MessageFon" &
    "t, DIR_IRReportCode = @DIR_IRReportCode, DIR_GenericAdBanner = @DIR_GenericAdBan" &
    "ner, DIR_Border = @DIR_Border, DIR_EmailFooter = @DIR_EmailFooter, DIR_MessagFon" &
    "tSize = @DIR_MessagFontSize, DIR_ShowURL = @DIR_ShowURL, DIR_ShowMessage = @DIR_" &
    "ShowMessage, DIR_ShowEmail = @DIR_ShowEmail, DIR_ShowFax = @DIR_ShowFax, DIR_Sho" &
    "wAllRep = @DIR_ShowAllRep, DIR_ShowRepPersonalEmail = @DIR_ShowRepPersonalEmail," &
    " DIR_ShowMapLink = @DIR_ShowMapLink, DIR_ShowMemberSince = @DIR_ShowMemberSince," &
    " DIR_ShowNewMemIconDays = @DIR_ShowNewMemIconDays, DIR_RotateMembers = @DIR_Rota" &
    "teMembers, DIR_ShowPhone = @DIR_ShowPhone, DIR_ShowPhone2 = @DIR_ShowPhone2, DIR" &
    "_ShowAllCategories = @DIR_ShowAllCategories, DIR_ShowMainRepOnly = @DIR_ShowMain" &
    "RepOnly, DIR_HyperlinkMainRepEmail = @DIR_HyperlinkMainRepEmail, DIR_NewForDays " &
    "= @DIR_NewForDays, DIR_NewIconURL = @DIR_NewIconURL, DIR_NewIconImageName = @DIR" &
    "_NewIconImageName, DIR_MemberWebSiteTarget = @DIR_MemberWebSiteTarget, DIR_MapIm" &
    "age = @DIR_MapImage, DIR_MapFormat = @DIR_MapFormat, DIR_MapFormatLegacyCode = @" &
    "DIR_MapFormatLegacyCode, DIR_MinReferralsForReport = @DIR_MinReferralsForReport," &
    " DIR_DefaultReferralReportDays = @DIR_DefaultReferralReportDays, MO_AdminEmail =" &
    " @MO_AdminEmail, MO_AdminPhone = @MO_AdminPhone, MO_InfoURL = @MO_InfoURL, MO_Pa" &
    "ymentNotifyEmail = @MO_PaymentNotifyEmail, MO_LogoURLGoodMembers = @MO_LogoURLGo" &
    "odMembers, MO_LogoURLBadMembers = @MO_LogoURLBadMembers, MO_KeepLoginCookieDays " &
    "= @MO_KeepLoginCookieDays, MO_EnableWhosWho = @MO_EnableWhosWho, MO_EnableMOCale" &
    "ndar = @MO_EnableMOCalendar, MO_EnableNews = @MO_EnableNews, MO_AllowProfileUpda" &
    "te = @MO_AllowProfileUpdate, MO_AllowCouponUpdate = @MO_AllowCouponUpdate, MO_Al" &
    "lowDuesPayOnline = @MO_AllowDuesPayOnline, MO_PortalMessage = @MO_PortalMessage," &
    " CPN_ModuleName = @CPN_ModuleName, CPN_AdminEmail = @CPN_AdminEmail, CPN_AdminPh" &
    "one = @CPN_AdminPhone, CPN_InfoURL = @CPN_InfoURL, CPN_ApprovalRequired = @CPN_A" &
    "pprovalRequired, CPN_Icon = @CPN_Icon, COMCAL_AdminEmail = @COMCAL_AdminEmail, C" &
    "OMCAL_AdminPhone = @COMCAL_AdminPhone, COMCAL_InfoURL = @COMCAL_InfoURL, COMCAL_" &
    "AllowEventCategorySelect = @COMCAL_AllowEventCategorySelect, COMCAL_AllowEventSp" &
    "onsorSelect = @COMCAL_AllowEventSponsorSelect, COMCAL_AllowUsersToAcceptReg = @C" &
    "OMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink = @COMCAL_AllowUsersT" &
    "oSetRelLink, COMCAL_SendUserEventApprovalEmail = @COMCAL_SendUserEventApprovalEm" &
    "ail, COMCAL_NotifyCalAdminOnSubmit = @COMCAL_NotifyCalAdminOnSubmit, COMCAL_Subm" &
    "itLoginsForApproval = @COMCAL_SubmitLoginsForApproval, ECOM_AdminEmail = @ECOM_A" &
    "dminEmail, ECOM_AdminPhone = @ECOM_AdminPhone, ECOM_InfoURL = @ECOM_InfoURL, ECO" &
    "M_Password = @ECOM_Password, ECOM_CCEmail = @ECOM_CCEmail, ECOM_AllowCanadaShipp" &
    "ing = @ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping = @ECOM_AllowUSMBShippin" &
    "g, ECOM_AcceptVisa = @ECOM_AcceptVisa, ECOM_AcceptMastercard = @ECOM_AcceptMaste" &
    "rcard, ECOM_AcceptAmex = @ECOM_AcceptAmex, ECOM_AcceptJapaneseCC = @ECOM_AcceptJ" &
    "apaneseCC, ECOM_TPNClientCode = @ECOM_TPNClientCode, BC_AdminEmail = @BC_AdminEm" &
    "ail, BC_AdminPhone = @BC_AdminPhone, BC_InfoURL = @BC_InfoURL, BC_ModuleName = @" &
    "BC_ModuleName, BC_RequireApprovalOnSubmit = @BC_RequireApprovalOnSubmit, BC_Requ" &
    "ireApprovalOnAllResponses = @BC_RequireApprovalOnAllResponses, BC_AllowDocUpload" &
    " = @BC_AllowDocUpload, BC_CategoryFreeForm = @BC_CategoryFreeForm, BC_URL = @BC_" &
    "URL, EMAIL_UnsubscribeEmail = @EMAIL_UnsubscribeEmail, FD_EmailMessage = @FD_Ema" &
    "ilMessage, FD_MemberEmailMessage = @FD_MemberEmailMessage, BANNER_EnableRandomRo" &
    "tate = @BANNER_EnableRandomRotate, DIR_EmailImage = @DIR_EmailImage, DIR_EmailFo" &
    "rm = @DIR_EmailForm, DIR_IncludeListingDescrInSearch = @DIR_IncludeListingDescrI" &
    "nSearch, DIR_AllowAnyActiveListingInDirectory = @DIR_AllowAnyActiveListingInDire" &
    "ctory, DIR_IncludeBusinessListingInCategoryKeywordSearch = @DIR_IncludeBusinessL" &
    "istingInCategoryKeywordSearch, CPN_ShowCategory = @CPN_ShowCategory WHERE (ID = " &
    "@Original_ID); SELECT ID, SettingsType, DIR_HighlightBoxColor, DIR_Format, DIR_M" &
    "essageFont, DIR_IRReportCode, DIR_GenericAdBanner, DIR_Border, DIR_EmailFooter, " &
    "DIR_MessagFontSize, DIR_ShowURL, DIR_ShowMessage, DIR_ShowEmail, DIR_ShowFax, DI" &
    "R_ShowAllRep, DIR_ShowRepPersonalEmail, DIR_ShowMapLink, DIR_ShowMemberSince, DI" &
    "R_ShowNewMemIconDays, DIR_RotateMembers, DIR_ShowPhone, DIR_ShowPhone2, DIR_Show" &
    "AllCategories, DIR_ShowMainRepOnly, DIR_HyperlinkMainRepEmail, DIR_NewForDays, D" &
    "IR_NewIconURL, DIR_NewIconImageName, DIR_MemberWebSiteTarget, DIR_MapImage, DIR_" &
    "MapFormat, DIR_MapFormatLegacyCode, DIR_MinReferralsForReport, DIR_DefaultReferr" &
    "alReportDays, MO_AdminEmail, MO_AdminPhone, MO_InfoURL, MO_PaymentNotifyEmail, M" &
    "O_LogoURLGoodMembers, MO_LogoURLBadMembers, MO_KeepLoginCookieDays, MO_EnableWho" &
    "sWho, MO_EnableMOCalendar, MO_EnableNews, MO_AllowProfileUpdate, MO_AllowCouponU" &
    "pdate, MO_AllowDuesPayOnline, MO_PortalMessage, CPN_ModuleName, CPN_AdminEmail, " &
    "CPN_AdminPhone, CPN_InfoURL, CPN_ApprovalRequired, CPN_Icon, COMCAL_AdminEmail, " &
    "COMCAL_AdminPhone, COMCAL_InfoURL, COMCAL_AllowEventCategorySelect, COMCAL_Allow" &
    "EventSponsorSelect, COMCAL_AllowUsersToAcceptReg, COMCAL_AllowUsersToSetRelLink," &
    " COMCAL_SendUserEventApprovalEmail, COMCAL_NotifyCalAdminOnSubmit, COMCAL_Submit" &
    "LoginsForApproval, ECOM_AdminEmail, ECOM_AdminPhone, ECOM_InfoURL, ECOM_Password" &
    ", ECOM_CCEmail, ECOM_AllowCanadaShipping, ECOM_AllowUSMBShipping, ECOM_AcceptVis" &
    "a, ECOM_AcceptMastercard, ECOM_AcceptAmex, ECOM_AcceptJapaneseCC, ECOM_TPNClient" &
    "Code, BC_AdminEmail, BC_AdminPhone, BC_InfoURL, BC_ModuleName, BC_RequireApprova" &
    "lOnSubmit, BC_RequireApprovalOnAllResponses, BC_AllowDocUpload, BC_CategoryFreeF" &
    "orm, BC_URL, EMAIL_UnsubscribeEmail, FD_EmailMessage, FD_MemberEmailMessage, BAN" &
    "NER_EnableRandomRotate, DIR_EmailImage, DIR_EmailForm, DIR_IncludeListingDescrIn" &
    "Search, DIR_AllowAnyActiveListingInDirectory, DIR_IncludeBusinessListingInCatego" &
    "ryKeywordSearch, CPN_ShowCategory FROM WebSettings WHERE (ID = @ID)"
        Me.SqlUpdateCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SettingsType", System.Data.SqlDbType.NVarChar, 0, "SettingsType"), New System.Data.SqlClient.SqlParameter("@DIR_HighlightBoxColor", System.Data.SqlDbType.NVarChar, 0, "DIR_HighlightBoxColor"), New System.Data.SqlClient.SqlParameter("@DIR_Format", System.Data.SqlDbType.NVarChar, 0, "DIR_Format"), New System.Data.SqlClient.SqlParameter("@DIR_MessageFont", System.Data.SqlDbType.NVarChar, 0, "DIR_MessageFont"), New System.Data.SqlClient.SqlParameter("@DIR_IRReportCode", System.Data.SqlDbType.NVarChar, 0, "DIR_IRReportCode"), New System.Data.SqlClient.SqlParameter("@DIR_GenericAdBanner", System.Data.SqlDbType.NVarChar, 0, "DIR_GenericAdBanner"), New System.Data.SqlClient.SqlParameter("@DIR_Border", System.Data.SqlDbType.Int, 4, "DIR_Border"), New System.Data.SqlClient.SqlParameter("@DIR_EmailFooter", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailFooter"), New System.Data.SqlClient.SqlParameter("@DIR_MessagFontSize", System.Data.SqlDbType.NVarChar, 0, "DIR_MessagFontSize"), New System.Data.SqlClient.SqlParameter("@DIR_ShowURL", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowURL"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMessage", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMessage"), New System.Data.SqlClient.SqlParameter("@DIR_ShowEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowEmail"), New System.Data.SqlClient.SqlParameter("@DIR_ShowFax", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowFax"), New System.Data.SqlClient.SqlParameter("@DIR_ShowAllRep", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowAllRep"), New System.Data.SqlClient.SqlParameter("@DIR_ShowRepPersonalEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowRepPersonalEmail"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMapLink", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMapLink"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMemberSince", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMemberSince"), New System.Data.SqlClient.SqlParameter("@DIR_ShowNewMemIconDays", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowNewMemIconDays"), New System.Data.SqlClient.SqlParameter("@DIR_RotateMembers", System.Data.SqlDbType.NVarChar, 0, "DIR_RotateMembers"), New System.Data.SqlClient.SqlParameter("@DIR_ShowPhone", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowPhone"), New System.Data.SqlClient.SqlParameter("@DIR_ShowPhone2", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowPhone2"), New System.Data.SqlClient.SqlParameter("@DIR_ShowAllCategories", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowAllCategories"), New System.Data.SqlClient.SqlParameter("@DIR_ShowMainRepOnly", System.Data.SqlDbType.NVarChar, 0, "DIR_ShowMainRepOnly"), New System.Data.SqlClient.SqlParameter("@DIR_HyperlinkMainRepEmail", System.Data.SqlDbType.NVarChar, 0, "DIR_HyperlinkMainRepEmail"), New System.Data.SqlClient.SqlParameter("@DIR_NewForDays", System.Data.SqlDbType.NVarChar, 0, "DIR_NewForDays"), New System.Data.SqlClient.SqlParameter("@DIR_NewIconURL", System.Data.SqlDbType.NVarChar, 0, "DIR_NewIconURL"), New System.Data.SqlClient.SqlParameter("@DIR_NewIconImageName", System.Data.SqlDbType.NVarChar, 0, "DIR_NewIconImageName"), New System.Data.SqlClient.SqlParameter("@DIR_MemberWebSiteTarget", System.Data.SqlDbType.NVarChar, 0, "DIR_MemberWebSiteTarget"), New System.Data.SqlClient.SqlParameter("@DIR_MapImage", System.Data.SqlDbType.NVarChar, 0, "DIR_MapImage"), New System.Data.SqlClient.SqlParameter("@DIR_MapFormat", System.Data.SqlDbType.NVarChar, 0, "DIR_MapFormat"), New System.Data.SqlClient.SqlParameter("@DIR_MapFormatLegacyCode", System.Data.SqlDbType.NVarChar, 0, "DIR_MapFormatLegacyCode"), New System.Data.SqlClient.SqlParameter("@DIR_MinReferralsForReport", System.Data.SqlDbType.NVarChar, 0, "DIR_MinReferralsForReport"), New System.Data.SqlClient.SqlParameter("@DIR_DefaultReferralReportDays", System.Data.SqlDbType.NVarChar, 0, "DIR_DefaultReferralReportDays"), New System.Data.SqlClient.SqlParameter("@MO_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "MO_AdminEmail"), New System.Data.SqlClient.SqlParameter("@MO_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "MO_AdminPhone"), New System.Data.SqlClient.SqlParameter("@MO_InfoURL", System.Data.SqlDbType.NVarChar, 0, "MO_InfoURL"), New System.Data.SqlClient.SqlParameter("@MO_PaymentNotifyEmail", System.Data.SqlDbType.NVarChar, 0, "MO_PaymentNotifyEmail"), New System.Data.SqlClient.SqlParameter("@MO_LogoURLGoodMembers", System.Data.SqlDbType.NVarChar, 0, "MO_LogoURLGoodMembers"), New System.Data.SqlClient.SqlParameter("@MO_LogoURLBadMembers", System.Data.SqlDbType.NVarChar, 0, "MO_LogoURLBadMembers"), New System.Data.SqlClient.SqlParameter("@MO_KeepLoginCookieDays", System.Data.SqlDbType.NVarChar, 0, "MO_KeepLoginCookieDays"), New System.Data.SqlClient.SqlParameter("@MO_EnableWhosWho", System.Data.SqlDbType.NVarChar, 0, "MO_EnableWhosWho"), New System.Data.SqlClient.SqlParameter("@MO_EnableMOCalendar", System.Data.SqlDbType.NVarChar, 0, "MO_EnableMOCalendar"), New System.Data.SqlClient.SqlParameter("@MO_EnableNews", System.Data.SqlDbType.NVarChar, 0, "MO_EnableNews"), New System.Data.SqlClient.SqlParameter("@MO_AllowProfileUpdate", System.Data.SqlDbType.Bit, 1, "MO_AllowProfileUpdate"), New System.Data.SqlClient.SqlParameter("@MO_AllowCouponUpdate", System.Data.SqlDbType.Bit, 1, "MO_AllowCouponUpdate"), New System.Data.SqlClient.SqlParameter("@MO_AllowDuesPayOnline", System.Data.SqlDbType.NVarChar, 0, "MO_AllowDuesPayOnline"), New System.Data.SqlClient.SqlParameter("@MO_PortalMessage", System.Data.SqlDbType.NVarChar, 0, "MO_PortalMessage"), New System.Data.SqlClient.SqlParameter("@CPN_ModuleName", System.Data.SqlDbType.NVarChar, 0, "CPN_ModuleName"), New System.Data.SqlClient.SqlParameter("@CPN_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "CPN_AdminEmail"), New System.Data.SqlClient.SqlParameter("@CPN_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "CPN_AdminPhone"), New System.Data.SqlClient.SqlParameter("@CPN_InfoURL", System.Data.SqlDbType.NVarChar, 0, "CPN_InfoURL"), New System.Data.SqlClient.SqlParameter("@CPN_ApprovalRequired", System.Data.SqlDbType.NVarChar, 0, "CPN_ApprovalRequired"), New System.Data.SqlClient.SqlParameter("@CPN_Icon", System.Data.SqlDbType.NVarChar, 0, "CPN_Icon"), New System.Data.SqlClient.SqlParameter("@COMCAL_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AdminEmail"), New System.Data.SqlClient.SqlParameter("@COMCAL_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AdminPhone"), New System.Data.SqlClient.SqlParameter("@COMCAL_InfoURL", System.Data.SqlDbType.NVarChar, 0, "COMCAL_InfoURL"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowEventCategorySelect", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowEventCategorySelect"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowEventSponsorSelect", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowEventSponsorSelect"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowUsersToAcceptReg", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowUsersToAcceptReg"), New System.Data.SqlClient.SqlParameter("@COMCAL_AllowUsersToSetRelLink", System.Data.SqlDbType.NVarChar, 0, "COMCAL_AllowUsersToSetRelLink"), New System.Data.SqlClient.SqlParameter("@COMCAL_SendUserEventApprovalEmail", System.Data.SqlDbType.NVarChar, 0, "COMCAL_SendUserEventApprovalEmail"), New System.Data.SqlClient.SqlParameter("@COMCAL_NotifyCalAdminOnSubmit", System.Data.SqlDbType.NVarChar, 0, "COMCAL_NotifyCalAdminOnSubmit"), New System.Data.SqlClient.SqlParameter("@COMCAL_SubmitLoginsForApproval", System.Data.SqlDbType.NVarChar, 0, "COMCAL_SubmitLoginsForApproval"), New System.Data.SqlClient.SqlParameter("@ECOM_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "ECOM_AdminEmail"), New System.Data.SqlClient.SqlParameter("@ECOM_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "ECOM_AdminPhone"), New System.Data.SqlClient.SqlParameter("@ECOM_InfoURL", System.Data.SqlDbType.NVarChar, 0, "ECOM_InfoURL"), New System.Data.SqlClient.SqlParameter("@ECOM_Password", System.Data.SqlDbType.NVarChar, 0, "ECOM_Password"), New System.Data.SqlClient.SqlParameter("@ECOM_CCEmail", System.Data.SqlDbType.NVarChar, 0, "ECOM_CCEmail"), New System.Data.SqlClient.SqlParameter("@ECOM_AllowCanadaShipping", System.Data.SqlDbType.NVarChar, 0, "ECOM_AllowCanadaShipping"), New System.Data.SqlClient.SqlParameter("@ECOM_AllowUSMBShipping", System.Data.SqlDbType.NVarChar, 0, "ECOM_AllowUSMBShipping"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptVisa", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptVisa"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptMastercard", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptMastercard"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptAmex", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptAmex"), New System.Data.SqlClient.SqlParameter("@ECOM_AcceptJapaneseCC", System.Data.SqlDbType.NVarChar, 0, "ECOM_AcceptJapaneseCC"), New System.Data.SqlClient.SqlParameter("@ECOM_TPNClientCode", System.Data.SqlDbType.NVarChar, 0, "ECOM_TPNClientCode"), New System.Data.SqlClient.SqlParameter("@BC_AdminEmail", System.Data.SqlDbType.NVarChar, 0, "BC_AdminEmail"), New System.Data.SqlClient.SqlParameter("@BC_AdminPhone", System.Data.SqlDbType.NVarChar, 0, "BC_AdminPhone"), New System.Data.SqlClient.SqlParameter("@BC_InfoURL", System.Data.SqlDbType.NVarChar, 0, "BC_InfoURL"), New System.Data.SqlClient.SqlParameter("@BC_ModuleName", System.Data.SqlDbType.NVarChar, 0, "BC_ModuleName"), New System.Data.SqlClient.SqlParameter("@BC_RequireApprovalOnSubmit", System.Data.SqlDbType.NVarChar, 0, "BC_RequireApprovalOnSubmit"), New System.Data.SqlClient.SqlParameter("@BC_RequireApprovalOnAllResponses", System.Data.SqlDbType.NVarChar, 0, "BC_RequireApprovalOnAllResponses"), New System.Data.SqlClient.SqlParameter("@BC_AllowDocUpload", System.Data.SqlDbType.NVarChar, 0, "BC_AllowDocUpload"), New System.Data.SqlClient.SqlParameter("@BC_CategoryFreeForm", System.Data.SqlDbType.NVarChar, 0, "BC_CategoryFreeForm"), New System.Data.SqlClient.SqlParameter("@BC_URL", System.Data.SqlDbType.NVarChar, 0, "BC_URL"), New System.Data.SqlClient.SqlParameter("@EMAIL_UnsubscribeEmail", System.Data.SqlDbType.NVarChar, 0, "EMAIL_UnsubscribeEmail"), New System.Data.SqlClient.SqlParameter("@FD_EmailMessage", System.Data.SqlDbType.NVarChar, 0, "FD_EmailMessage"), New System.Data.SqlClient.SqlParameter("@FD_MemberEmailMessage", System.Data.SqlDbType.NVarChar, 0, "FD_MemberEmailMessage"), New System.Data.SqlClient.SqlParameter("@BANNER_EnableRandomRotate", System.Data.SqlDbType.NVarChar, 0, "BANNER_EnableRandomRotate"), New System.Data.SqlClient.SqlParameter("@DIR_EmailImage", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailImage"), New System.Data.SqlClient.SqlParameter("@DIR_EmailForm", System.Data.SqlDbType.NVarChar, 0, "DIR_EmailForm"), New System.Data.SqlClient.SqlParameter("@DIR_IncludeListingDescrInSearch", System.Data.SqlDbType.NVarChar, 0, "DIR_IncludeListingDescrInSearch"), New System.Data.SqlClient.SqlParameter("@DIR_AllowAnyActiveListingInDirectory", System.Data.SqlDbType.NVarChar, 0, "DIR_AllowAnyActiveListingInDirectory"), New System.Data.SqlClient.SqlParameter("@DIR_IncludeBusinessListingInCategoryKeywordSearch", System.Data.SqlDbType.NVarChar, 0, "DIR_IncludeBusinessListingInCategoryKeywordSearch"), New System.Data.SqlClient.SqlParameter("@CPN_ShowCategory", System.Data.SqlDbType.NVarChar, 0, "CPN_ShowCategory"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlDeleteCommand4
        '
        Me.SqlDeleteCommand4.CommandText = "DELETE FROM WebSettings WHERE (ID = @Original_ID)"
        Me.SqlDeleteCommand4.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daWebMenuStyle
        '
        Me.daWebMenuStyle.DeleteCommand = Me.SqlDeleteCommand5
        Me.daWebMenuStyle.InsertCommand = Me.SqlInsertCommand5
        Me.daWebMenuStyle.SelectCommand = Me.SqlSelectCommand5
        Me.daWebMenuStyle.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebMenuStyle", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("FontName", "FontName"), New System.Data.Common.DataColumnMapping("FontBold", "FontBold"), New System.Data.Common.DataColumnMapping("FontItalic", "FontItalic"), New System.Data.Common.DataColumnMapping("FontUnderline", "FontUnderline"), New System.Data.Common.DataColumnMapping("FontSize", "FontSize"), New System.Data.Common.DataColumnMapping("ForeColor", "ForeColor"), New System.Data.Common.DataColumnMapping("BackColor", "BackColor"), New System.Data.Common.DataColumnMapping("BorderColor", "BorderColor"), New System.Data.Common.DataColumnMapping("BorderStyle", "BorderStyle"), New System.Data.Common.DataColumnMapping("BorderWidth", "BorderWidth"), New System.Data.Common.DataColumnMapping("Height", "Height"), New System.Data.Common.DataColumnMapping("Width", "Width"), New System.Data.Common.DataColumnMapping("DissapearAfter", "DissapearAfter"), New System.Data.Common.DataColumnMapping("BottomSeperatorImageURL", "BottomSeperatorImageURL"), New System.Data.Common.DataColumnMapping("TopSeperatorImageURL", "TopSeperatorImageURL"), New System.Data.Common.DataColumnMapping("PopOutImageURL", "PopOutImageURL"), New System.Data.Common.DataColumnMapping("EnableDefaultPopOutImage", "EnableDefaultPopOutImage"), New System.Data.Common.DataColumnMapping("HorizontalOffSet", "HorizontalOffSet"), New System.Data.Common.DataColumnMapping("VerticalOffSet", "VerticalOffSet"), New System.Data.Common.DataColumnMapping("HoverStyleBackColor", "HoverStyleBackColor"), New System.Data.Common.DataColumnMapping("HoverStyleBorderColor", "HoverStyleBorderColor"), New System.Data.Common.DataColumnMapping("HoverStyleBorderStyle", "HoverStyleBorderStyle"), New System.Data.Common.DataColumnMapping("HoverStyleBorderWidth", "HoverStyleBorderWidth"), New System.Data.Common.DataColumnMapping("HoverStyleFontName", "HoverStyleFontName"), New System.Data.Common.DataColumnMapping("HoverStyleFontBold", "HoverStyleFontBold"), New System.Data.Common.DataColumnMapping("HoverStyleFontItalic", "HoverStyleFontItalic"), New System.Data.Common.DataColumnMapping("HoverStyleFontUnderline", "HoverStyleFontUnderline"), New System.Data.Common.DataColumnMapping("HoverStyleFontSize", "HoverStyleFontSize"), New System.Data.Common.DataColumnMapping("HoverStyleForeColor", "HoverStyleForeColor"), New System.Data.Common.DataColumnMapping("HoverStyleHeight", "HoverStyleHeight"), New System.Data.Common.DataColumnMapping("HoverStyleWidth", "HoverStyleWidth"), New System.Data.Common.DataColumnMapping("MenuStyleBackColor", "MenuStyleBackColor"), New System.Data.Common.DataColumnMapping("MenuStyleBorderColor", "MenuStyleBorderColor"), New System.Data.Common.DataColumnMapping("MenuStyleBorderStyle", "MenuStyleBorderStyle"), New System.Data.Common.DataColumnMapping("MenuStyleBorderWidth", "MenuStyleBorderWidth"), New System.Data.Common.DataColumnMapping("MenuStyleFontName", "MenuStyleFontName"), New System.Data.Common.DataColumnMapping("MenuStyleFontBold", "MenuStyleFontBold"), New System.Data.Common.DataColumnMapping("MenuStyleFontItalic", "MenuStyleFontItalic"), New System.Data.Common.DataColumnMapping("MenuStyleFontUnderline", "MenuStyleFontUnderline"), New System.Data.Common.DataColumnMapping("MenuStyleFontSize", "MenuStyleFontSize"), New System.Data.Common.DataColumnMapping("MenuStyleForeColor", "MenuStyleForeColor"), New System.Data.Common.DataColumnMapping("MenuStyleHeight", "MenuStyleHeight"), New System.Data.Common.DataColumnMapping("MenuStyleWidth", "MenuStyleWidth")})})
        Me.daWebMenuStyle.UpdateCommand = Me.SqlUpdateCommand5
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT ID, FontName, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, B" &
    "ackColor, BorderColor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, " &
    "BottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopO" &
    "utImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorder" &
    "Color, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverSt" &
    "yleFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, " &
    "HoverStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, Menu" &
    "StyleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName," &
    " MenuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSi" &
    "ze, MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth FROM WebMenuStyle"
        '
        'SqlInsertCommand5
        '
        Me.SqlInsertCommand5.CommandText = "INSERT INTO WebMenuStyle (FontName, FontBold, FontItalic, FontUnderline, FontSiz" &
    "e, ForeColor, BackColor, BorderColor, BorderStyle, BorderWidth, Height, Width, D" &
    "issapearAfter, BottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, En" &
    "ableDefaultPopOutImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, H" &
    "overStyleBorderColor, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFo" &
    "ntName, HoverStyleFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, Hover" &
    "StyleFontSize, HoverStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyle" &
    "BackColor, MenuStyleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, Men" &
    "uStyleFontName, MenuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, " &
    "MenuStyleFontSize, MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth) VALUES (" &
    "@FontName, @FontBold, @FontItalic, @FontUnderline, @FontSize, @ForeColor, @BackC" &
    "olor, @BorderColor, @BorderStyle, @BorderWidth, @Height, @Width, @DissapearAfter" &
    ", @BottomSeperatorImageURL, @TopSeperatorImageURL, @PopOutImageURL, @EnableDefau" &
    "ltPopOutImage, @HorizontalOffSet, @VerticalOffSet, @HoverStyleBackColor, @HoverS" &
    "tyleBorderColor, @HoverStyleBorderStyle, @HoverStyleBorderWidth, @HoverStyleFont" &
    "Name, @HoverStyleFontBold, @HoverStyleFontItalic, @HoverStyleFontUnderline, @Hov" &
    "erStyleFontSize, @HoverStyleForeColor, @HoverStyleHeight, @HoverStyleWidth, @Men" &
    "uStyleBackColor, @MenuStyleBorderColor, @MenuStyleBorderStyle, @MenuStyleBorderW" &
    "idth, @MenuStyleFontName, @MenuStyleFontBold, @MenuStyleFontItalic, @MenuStyleFo" &
    "ntUnderline, @MenuStyleFontSize, @MenuStyleForeColor, @MenuStyleHeight, @MenuSty" &
    "leWidth); SELECT ID, FontName, FontBold, FontItalic, FontUnderline, FontSize, Fo" &
    "reColor, BackColor, BorderColor, BorderStyle, BorderWidth, Height, Width, Dissap" &
    "earAfter, BottomSeperatorImageURL, TopSeperatorImageURL, PopOutImageURL, EnableD" &
    "efaultPopOutImage, HorizontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverS" &
    "tyleBorderColor, HoverStyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontNam" &
    "e, HoverStyleFontBold, HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyle" &
    "FontSize, HoverStyleForeColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackC" &
    "olor, MenuStyleBorderColor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyl" &
    "eFontName, MenuStyleFontBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuS" &
    "tyleFontSize, MenuStyleForeColor, MenuStyleHeight, MenuStyleWidth FROM WebMenuSt" &
    "yle WHERE (ID = SCOPE_IDENTITY())"
        Me.SqlInsertCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@FontName", System.Data.SqlDbType.NVarChar, 0, "FontName"), New System.Data.SqlClient.SqlParameter("@FontBold", System.Data.SqlDbType.Bit, 1, "FontBold"), New System.Data.SqlClient.SqlParameter("@FontItalic", System.Data.SqlDbType.Bit, 1, "FontItalic"), New System.Data.SqlClient.SqlParameter("@FontUnderline", System.Data.SqlDbType.Bit, 1, "FontUnderline"), New System.Data.SqlClient.SqlParameter("@FontSize", System.Data.SqlDbType.Int, 4, "FontSize"), New System.Data.SqlClient.SqlParameter("@ForeColor", System.Data.SqlDbType.NVarChar, 0, "ForeColor"), New System.Data.SqlClient.SqlParameter("@BackColor", System.Data.SqlDbType.NVarChar, 0, "BackColor"), New System.Data.SqlClient.SqlParameter("@BorderColor", System.Data.SqlDbType.NVarChar, 0, "BorderColor"), New System.Data.SqlClient.SqlParameter("@BorderStyle", System.Data.SqlDbType.NVarChar, 0, "BorderStyle"), New System.Data.SqlClient.SqlParameter("@BorderWidth", System.Data.SqlDbType.Int, 4, "BorderWidth"), New System.Data.SqlClient.SqlParameter("@Height", System.Data.SqlDbType.Int, 4, "Height"), New System.Data.SqlClient.SqlParameter("@Width", System.Data.SqlDbType.Int, 4, "Width"), New System.Data.SqlClient.SqlParameter("@DissapearAfter", System.Data.SqlDbType.Int, 4, "DissapearAfter"), New System.Data.SqlClient.SqlParameter("@BottomSeperatorImageURL", System.Data.SqlDbType.NVarChar, 0, "BottomSeperatorImageURL"), New System.Data.SqlClient.SqlParameter("@TopSeperatorImageURL", System.Data.SqlDbType.NVarChar, 0, "TopSeperatorImageURL"), New System.Data.SqlClient.SqlParameter("@PopOutImageURL", System.Data.SqlDbType.NVarChar, 0, "PopOutImageURL"), New System.Data.SqlClient.SqlParameter("@EnableDefaultPopOutImage", System.Data.SqlDbType.Bit, 1, "EnableDefaultPopOutImage"), New System.Data.SqlClient.SqlParameter("@HorizontalOffSet", System.Data.SqlDbType.Int, 4, "HorizontalOffSet"), New System.Data.SqlClient.SqlParameter("@VerticalOffSet", System.Data.SqlDbType.Int, 4, "VerticalOffSet"), New System.Data.SqlClient.SqlParameter("@HoverStyleBackColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBackColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBorderColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderStyle", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBorderStyle"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderWidth", System.Data.SqlDbType.Int, 4, "HoverStyleBorderWidth"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontName", System.Data.SqlDbType.NVarChar, 0, "HoverStyleFontName"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontBold", System.Data.SqlDbType.Bit, 1, "HoverStyleFontBold"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontItalic", System.Data.SqlDbType.Bit, 1, "HoverStyleFontItalic"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontUnderline", System.Data.SqlDbType.Bit, 1, "HoverStyleFontUnderline"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontSize", System.Data.SqlDbType.Int, 4, "HoverStyleFontSize"), New System.Data.SqlClient.SqlParameter("@HoverStyleForeColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleForeColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleHeight", System.Data.SqlDbType.Int, 4, "HoverStyleHeight"), New System.Data.SqlClient.SqlParameter("@HoverStyleWidth", System.Data.SqlDbType.Int, 4, "HoverStyleWidth"), New System.Data.SqlClient.SqlParameter("@MenuStyleBackColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBackColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBorderColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderStyle", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBorderStyle"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderWidth", System.Data.SqlDbType.Int, 4, "MenuStyleBorderWidth"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontName", System.Data.SqlDbType.NVarChar, 0, "MenuStyleFontName"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontBold", System.Data.SqlDbType.Bit, 1, "MenuStyleFontBold"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontItalic", System.Data.SqlDbType.Bit, 1, "MenuStyleFontItalic"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontUnderline", System.Data.SqlDbType.Bit, 1, "MenuStyleFontUnderline"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontSize", System.Data.SqlDbType.Int, 4, "MenuStyleFontSize"), New System.Data.SqlClient.SqlParameter("@MenuStyleForeColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleForeColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleHeight", System.Data.SqlDbType.Int, 4, "MenuStyleHeight"), New System.Data.SqlClient.SqlParameter("@MenuStyleWidth", System.Data.SqlDbType.Int, 4, "MenuStyleWidth")})
        '
        'SqlUpdateCommand5
        '
        Me.SqlUpdateCommand5.CommandText = "UPDATE WebMenuStyle SET FontName = @FontName, FontBold = @FontBold, FontItalic =" &
    " @FontItalic, FontUnderline = @FontUnderline, FontSize = @FontSize, ForeColor = " &
    "@ForeColor, BackColor = @BackColor, BorderColor = @BorderColor, BorderStyle = @B" &
    "orderStyle, BorderWidth = @BorderWidth, Height = @Height, Width = @Width, Dissap" &
    "earAfter = @DissapearAfter, BottomSeperatorImageURL = @BottomSeperatorImageURL, " &
    "TopSeperatorImageURL = @TopSeperatorImageURL, PopOutImageURL = @PopOutImageURL, " &
    "EnableDefaultPopOutImage = @EnableDefaultPopOutImage, HorizontalOffSet = @Horizo" &
    "ntalOffSet, VerticalOffSet = @VerticalOffSet, HoverStyleBackColor = @HoverStyleB" &
    "ackColor, HoverStyleBorderColor = @HoverStyleBorderColor, HoverStyleBorderStyle " &
    "= @HoverStyleBorderStyle, HoverStyleBorderWidth = @HoverStyleBorderWidth, HoverS" &
    "tyleFontName = @HoverStyleFontName, HoverStyleFontBold = @HoverStyleFontBold, Ho" &
    "verStyleFontItalic = @HoverStyleFontItalic, HoverStyleFontUnderline = @HoverStyl" &
    "eFontUnderline, HoverStyleFontSize = @HoverStyleFontSize, HoverStyleForeColor = " &
    "@HoverStyleForeColor, HoverStyleHeight = @HoverStyleHeight, HoverStyleWidth = @H" &
    "overStyleWidth, MenuStyleBackColor = @MenuStyleBackColor, MenuStyleBorderColor =" &
    " @MenuStyleBorderColor, MenuStyleBorderStyle = @MenuStyleBorderStyle, MenuStyleB" &
    "orderWidth = @MenuStyleBorderWidth, MenuStyleFontName = @MenuStyleFontName, Menu" &
    "StyleFontBold = @MenuStyleFontBold, MenuStyleFontItalic = @MenuStyleFontItalic, " &
    "MenuStyleFontUnderline = @MenuStyleFontUnderline, MenuStyleFontSize = @MenuStyle" &
    "FontSize, MenuStyleForeColor = @MenuStyleForeColor, MenuStyleHeight = @MenuStyle" &
    "Height, MenuStyleWidth = @MenuStyleWidth WHERE (ID = @Original_ID); SELECT ID, F" &
    "ontName, FontBold, FontItalic, FontUnderline, FontSize, ForeColor, BackColor, Bo" &
    "rderColor, BorderStyle, BorderWidth, Height, Width, DissapearAfter, BottomSepera" &
    "torImageURL, TopSeperatorImageURL, PopOutImageURL, EnableDefaultPopOutImage, Hor" &
    "izontalOffSet, VerticalOffSet, HoverStyleBackColor, HoverStyleBorderColor, Hover" &
    "StyleBorderStyle, HoverStyleBorderWidth, HoverStyleFontName, HoverStyleFontBold," &
    " HoverStyleFontItalic, HoverStyleFontUnderline, HoverStyleFontSize, HoverStyleFo" &
    "reColor, HoverStyleHeight, HoverStyleWidth, MenuStyleBackColor, MenuStyleBorderC" &
    "olor, MenuStyleBorderStyle, MenuStyleBorderWidth, MenuStyleFontName, MenuStyleFo" &
    "ntBold, MenuStyleFontItalic, MenuStyleFontUnderline, MenuStyleFontSize, MenuStyl" &
    "eForeColor, MenuStyleHeight, MenuStyleWidth FROM WebMenuStyle WHERE (ID = @ID)"
        Me.SqlUpdateCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@FontName", System.Data.SqlDbType.NVarChar, 0, "FontName"), New System.Data.SqlClient.SqlParameter("@FontBold", System.Data.SqlDbType.Bit, 1, "FontBold"), New System.Data.SqlClient.SqlParameter("@FontItalic", System.Data.SqlDbType.Bit, 1, "FontItalic"), New System.Data.SqlClient.SqlParameter("@FontUnderline", System.Data.SqlDbType.Bit, 1, "FontUnderline"), New System.Data.SqlClient.SqlParameter("@FontSize", System.Data.SqlDbType.Int, 4, "FontSize"), New System.Data.SqlClient.SqlParameter("@ForeColor", System.Data.SqlDbType.NVarChar, 0, "ForeColor"), New System.Data.SqlClient.SqlParameter("@BackColor", System.Data.SqlDbType.NVarChar, 0, "BackColor"), New System.Data.SqlClient.SqlParameter("@BorderColor", System.Data.SqlDbType.NVarChar, 0, "BorderColor"), New System.Data.SqlClient.SqlParameter("@BorderStyle", System.Data.SqlDbType.NVarChar, 0, "BorderStyle"), New System.Data.SqlClient.SqlParameter("@BorderWidth", System.Data.SqlDbType.Int, 4, "BorderWidth"), New System.Data.SqlClient.SqlParameter("@Height", System.Data.SqlDbType.Int, 4, "Height"), New System.Data.SqlClient.SqlParameter("@Width", System.Data.SqlDbType.Int, 4, "Width"), New System.Data.SqlClient.SqlParameter("@DissapearAfter", System.Data.SqlDbType.Int, 4, "DissapearAfter"), New System.Data.SqlClient.SqlParameter("@BottomSeperatorImageURL", System.Data.SqlDbType.NVarChar, 0, "BottomSeperatorImageURL"), New System.Data.SqlClient.SqlParameter("@TopSeperatorImageURL", System.Data.SqlDbType.NVarChar, 0, "TopSeperatorImageURL"), New System.Data.SqlClient.SqlParameter("@PopOutImageURL", System.Data.SqlDbType.NVarChar, 0, "PopOutImageURL"), New System.Data.SqlClient.SqlParameter("@EnableDefaultPopOutImage", System.Data.SqlDbType.Bit, 1, "EnableDefaultPopOutImage"), New System.Data.SqlClient.SqlParameter("@HorizontalOffSet", System.Data.SqlDbType.Int, 4, "HorizontalOffSet"), New System.Data.SqlClient.SqlParameter("@VerticalOffSet", System.Data.SqlDbType.Int, 4, "VerticalOffSet"), New System.Data.SqlClient.SqlParameter("@HoverStyleBackColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBackColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBorderColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderStyle", System.Data.SqlDbType.NVarChar, 0, "HoverStyleBorderStyle"), New System.Data.SqlClient.SqlParameter("@HoverStyleBorderWidth", System.Data.SqlDbType.Int, 4, "HoverStyleBorderWidth"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontName", System.Data.SqlDbType.NVarChar, 0, "HoverStyleFontName"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontBold", System.Data.SqlDbType.Bit, 1, "HoverStyleFontBold"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontItalic", System.Data.SqlDbType.Bit, 1, "HoverStyleFontItalic"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontUnderline", System.Data.SqlDbType.Bit, 1, "HoverStyleFontUnderline"), New System.Data.SqlClient.SqlParameter("@HoverStyleFontSize", System.Data.SqlDbType.Int, 4, "HoverStyleFontSize"), New System.Data.SqlClient.SqlParameter("@HoverStyleForeColor", System.Data.SqlDbType.NVarChar, 0, "HoverStyleForeColor"), New System.Data.SqlClient.SqlParameter("@HoverStyleHeight", System.Data.SqlDbType.Int, 4, "HoverStyleHeight"), New System.Data.SqlClient.SqlParameter("@HoverStyleWidth", System.Data.SqlDbType.Int, 4, "HoverStyleWidth"), New System.Data.SqlClient.SqlParameter("@MenuStyleBackColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBackColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBorderColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderStyle", System.Data.SqlDbType.NVarChar, 0, "MenuStyleBorderStyle"), New System.Data.SqlClient.SqlParameter("@MenuStyleBorderWidth", System.Data.SqlDbType.Int, 4, "MenuStyleBorderWidth"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontName", System.Data.SqlDbType.NVarChar, 0, "MenuStyleFontName"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontBold", System.Data.SqlDbType.Bit, 1, "MenuStyleFontBold"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontItalic", System.Data.SqlDbType.Bit, 1, "MenuStyleFontItalic"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontUnderline", System.Data.SqlDbType.Bit, 1, "MenuStyleFontUnderline"), New System.Data.SqlClient.SqlParameter("@MenuStyleFontSize", System.Data.SqlDbType.Int, 4, "MenuStyleFontSize"), New System.Data.SqlClient.SqlParameter("@MenuStyleForeColor", System.Data.SqlDbType.NVarChar, 0, "MenuStyleForeColor"), New System.Data.SqlClient.SqlParameter("@MenuStyleHeight", System.Data.SqlDbType.Int, 4, "MenuStyleHeight"), New System.Data.SqlClient.SqlParameter("@MenuStyleWidth", System.Data.SqlDbType.Int, 4, "MenuStyleWidth"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlDeleteCommand5
        '
        Me.SqlDeleteCommand5.CommandText = "DELETE FROM WebMenuStyle WHERE (ID = @Original_ID)"
        Me.SqlDeleteCommand5.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        ' the directory formats that GetDirectoryFormats lists (a caption and its number, read by index)
        '
        Me.DataColumn1.ColumnName = "Column1"
        Me.DataColumn2.ColumnName = "Column2"
        Me.DataColumn2.DataType = GetType(Integer)
        Me.DataTable1.TableName = "Table1"
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.dsDirectoryFormats.DataSetName = "NewDataSet"
        Me.dsDirectoryFormats.Tables.Add(Me.DataTable1)
        Me.ddDirectoryFormat.DataSource = Me.dsDirectoryFormats
        Me.ddDirectoryFormat.DisplayMember = "Table1.Column1"
        Me.ddDirectoryFormat.ValueMember = "Table1.Column2"
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.ComboBox66.Name = "ComboBox66"
        pnlLayout.Controls.Add(Me.ComboBox66)
        Me.ComboBox67.Name = "ComboBox67"
        pnlLayout.Controls.Add(Me.ComboBox67)
        Me.ComboBox68.Name = "ComboBox68"
        pnlLayout.Controls.Add(Me.ComboBox68)
        Me.ddECSTodayFontFamily.Name = "ddECSTodayFontFamily"
        pnlLayout.Controls.Add(Me.ddECSTodayFontFamily)
        Me.TextBox22.Name = "TextBox22"
        pnlLayout.Controls.Add(Me.TextBox22)
        Me.TextBox23.Name = "TextBox23"
        pnlLayout.Controls.Add(Me.TextBox23)
        Me.Label95.Name = "Label95"
        pnlLayout.Controls.Add(Me.Label95)
        Me.Label96.Name = "Label96"
        pnlLayout.Controls.Add(Me.Label96)
        Me.Label97.Name = "Label97"
        pnlLayout.Controls.Add(Me.Label97)
        Me.Label98.Name = "Label98"
        pnlLayout.Controls.Add(Me.Label98)
        Me.Label99.Name = "Label99"
        pnlLayout.Controls.Add(Me.Label99)
        Me.Label100.Name = "Label100"
        pnlLayout.Controls.Add(Me.Label100)
        Me.Label101.Name = "Label101"
        pnlLayout.Controls.Add(Me.Label101)
        Me.Label102.Name = "Label102"
        pnlLayout.Controls.Add(Me.Label102)
        Me.Label103.Name = "Label103"
        pnlLayout.Controls.Add(Me.Label103)
        Me.Label104.Name = "Label104"
        pnlLayout.Controls.Add(Me.Label104)
        Me.Label105.Name = "Label105"
        pnlLayout.Controls.Add(Me.Label105)
        Me.Label106.Name = "Label106"
        pnlLayout.Controls.Add(Me.Label106)
        Me.Label107.Name = "Label107"
        pnlLayout.Controls.Add(Me.Label107)
        Me.TextBox24.Name = "TextBox24"
        pnlLayout.Controls.Add(Me.TextBox24)
        Me.ComboBox70.Name = "ComboBox70"
        pnlLayout.Controls.Add(Me.ComboBox70)
        Me.ComboBox71.Name = "ComboBox71"
        pnlLayout.Controls.Add(Me.ComboBox71)
        Me.ComboBox72.Name = "ComboBox72"
        pnlLayout.Controls.Add(Me.ComboBox72)
        Me.ComboBox73.Name = "ComboBox73"
        pnlLayout.Controls.Add(Me.ComboBox73)
        Me.ComboBox74.Name = "ComboBox74"
        pnlLayout.Controls.Add(Me.ComboBox74)
        Me.ComboBox75.Name = "ComboBox75"
        pnlLayout.Controls.Add(Me.ComboBox75)
        Me.ComboBox76.Name = "ComboBox76"
        pnlLayout.Controls.Add(Me.ComboBox76)
        Me.ComboBox77.Name = "ComboBox77"
        pnlLayout.Controls.Add(Me.ComboBox77)
        Me.ComboBox78.Name = "ComboBox78"
        pnlLayout.Controls.Add(Me.ComboBox78)
        Me.TextBox25.Name = "TextBox25"
        pnlLayout.Controls.Add(Me.TextBox25)
        Me.TextBox26.Name = "TextBox26"
        pnlLayout.Controls.Add(Me.TextBox26)
        Me.Label108.Name = "Label108"
        pnlLayout.Controls.Add(Me.Label108)
        Me.Label109.Name = "Label109"
        pnlLayout.Controls.Add(Me.Label109)
        Me.Label110.Name = "Label110"
        pnlLayout.Controls.Add(Me.Label110)
        Me.Label111.Name = "Label111"
        pnlLayout.Controls.Add(Me.Label111)
        Me.Label112.Name = "Label112"
        pnlLayout.Controls.Add(Me.Label112)
        Me.Label113.Name = "Label113"
        pnlLayout.Controls.Add(Me.Label113)
        Me.Label114.Name = "Label114"
        pnlLayout.Controls.Add(Me.Label114)
        Me.Label115.Name = "Label115"
        pnlLayout.Controls.Add(Me.Label115)
        Me.Label116.Name = "Label116"
        pnlLayout.Controls.Add(Me.Label116)
        Me.Label117.Name = "Label117"
        pnlLayout.Controls.Add(Me.Label117)
        Me.Label118.Name = "Label118"
        pnlLayout.Controls.Add(Me.Label118)
        Me.Label119.Name = "Label119"
        pnlLayout.Controls.Add(Me.Label119)
        Me.Label122.Name = "Label122"
        pnlLayout.Controls.Add(Me.Label122)
        Me.TextBox27.Name = "TextBox27"
        pnlLayout.Controls.Add(Me.TextBox27)
        Me.ComboBox80.Name = "ComboBox80"
        pnlLayout.Controls.Add(Me.ComboBox80)
        Me.ComboBox81.Name = "ComboBox81"
        pnlLayout.Controls.Add(Me.ComboBox81)
        Me.ComboBox82.Name = "ComboBox82"
        pnlLayout.Controls.Add(Me.ComboBox82)
        Me.ComboBox83.Name = "ComboBox83"
        pnlLayout.Controls.Add(Me.ComboBox83)
        Me.ComboBox84.Name = "ComboBox84"
        pnlLayout.Controls.Add(Me.ComboBox84)
        Me.ComboBox85.Name = "ComboBox85"
        pnlLayout.Controls.Add(Me.ComboBox85)
        Me.ComboBox86.Name = "ComboBox86"
        pnlLayout.Controls.Add(Me.ComboBox86)
        Me.ComboBox87.Name = "ComboBox87"
        pnlLayout.Controls.Add(Me.ComboBox87)
        Me.ComboBox88.Name = "ComboBox88"
        pnlLayout.Controls.Add(Me.ComboBox88)
        Me.TextBox28.Name = "TextBox28"
        pnlLayout.Controls.Add(Me.TextBox28)
        Me.TextBox29.Name = "TextBox29"
        pnlLayout.Controls.Add(Me.TextBox29)
        Me.Label123.Name = "Label123"
        pnlLayout.Controls.Add(Me.Label123)
        Me.Label124.Name = "Label124"
        pnlLayout.Controls.Add(Me.Label124)
        Me.Label125.Name = "Label125"
        pnlLayout.Controls.Add(Me.Label125)
        Me.Label126.Name = "Label126"
        pnlLayout.Controls.Add(Me.Label126)
        Me.Label127.Name = "Label127"
        pnlLayout.Controls.Add(Me.Label127)
        Me.Label128.Name = "Label128"
        pnlLayout.Controls.Add(Me.Label128)
        Me.Label129.Name = "Label129"
        pnlLayout.Controls.Add(Me.Label129)
        Me.Label130.Name = "Label130"
        pnlLayout.Controls.Add(Me.Label130)
        Me.Label131.Name = "Label131"
        pnlLayout.Controls.Add(Me.Label131)
        Me.Label132.Name = "Label132"
        pnlLayout.Controls.Add(Me.Label132)
        Me.Label133.Name = "Label133"
        pnlLayout.Controls.Add(Me.Label133)
        Me.Label134.Name = "Label134"
        pnlLayout.Controls.Add(Me.Label134)
        Me.Label135.Name = "Label135"
        pnlLayout.Controls.Add(Me.Label135)
        Me.TextBox30.Name = "TextBox30"
        pnlLayout.Controls.Add(Me.TextBox30)
        Me.ComboBox90.Name = "ComboBox90"
        pnlLayout.Controls.Add(Me.ComboBox90)
        Me.ComboBox91.Name = "ComboBox91"
        pnlLayout.Controls.Add(Me.ComboBox91)
        Me.ComboBox92.Name = "ComboBox92"
        pnlLayout.Controls.Add(Me.ComboBox92)
        Me.ComboBox93.Name = "ComboBox93"
        pnlLayout.Controls.Add(Me.ComboBox93)
        Me.ComboBox94.Name = "ComboBox94"
        pnlLayout.Controls.Add(Me.ComboBox94)
        Me.ComboBox95.Name = "ComboBox95"
        pnlLayout.Controls.Add(Me.ComboBox95)
        Me.ComboBox96.Name = "ComboBox96"
        pnlLayout.Controls.Add(Me.ComboBox96)
        Me.ComboBox97.Name = "ComboBox97"
        pnlLayout.Controls.Add(Me.ComboBox97)
        Me.ComboBox98.Name = "ComboBox98"
        pnlLayout.Controls.Add(Me.ComboBox98)
        Me.TextBox31.Name = "TextBox31"
        pnlLayout.Controls.Add(Me.TextBox31)
        Me.TextBox32.Name = "TextBox32"
        pnlLayout.Controls.Add(Me.TextBox32)
        Me.Label136.Name = "Label136"
        pnlLayout.Controls.Add(Me.Label136)
        Me.Label137.Name = "Label137"
        pnlLayout.Controls.Add(Me.Label137)
        Me.Label55.Name = "Label55"
        pnlLayout.Controls.Add(Me.Label55)
        Me.TextBox10.Name = "TextBox10"
        pnlLayout.Controls.Add(Me.TextBox10)
        Me.ComboBox30.Name = "ComboBox30"
        pnlLayout.Controls.Add(Me.ComboBox30)
        Me.ComboBox31.Name = "ComboBox31"
        pnlLayout.Controls.Add(Me.ComboBox31)
        Me.ComboBox32.Name = "ComboBox32"
        pnlLayout.Controls.Add(Me.ComboBox32)
        Me.ComboBox33.Name = "ComboBox33"
        pnlLayout.Controls.Add(Me.ComboBox33)
        Me.ComboBox34.Name = "ComboBox34"
        pnlLayout.Controls.Add(Me.ComboBox34)
        Me.ComboBox35.Name = "ComboBox35"
        pnlLayout.Controls.Add(Me.ComboBox35)
        Me.ComboBox36.Name = "ComboBox36"
        pnlLayout.Controls.Add(Me.ComboBox36)
        Me.ComboBox37.Name = "ComboBox37"
        pnlLayout.Controls.Add(Me.ComboBox37)
        Me.ComboBox38.Name = "ComboBox38"
        pnlLayout.Controls.Add(Me.ComboBox38)
        Me.TextBox11.Name = "TextBox11"
        pnlLayout.Controls.Add(Me.TextBox11)
        Me.TextBox12.Name = "TextBox12"
        pnlLayout.Controls.Add(Me.TextBox12)
        Me.Label56.Name = "Label56"
        pnlLayout.Controls.Add(Me.Label56)
        Me.Label57.Name = "Label57"
        pnlLayout.Controls.Add(Me.Label57)
        Me.Label58.Name = "Label58"
        pnlLayout.Controls.Add(Me.Label58)
        Me.Label59.Name = "Label59"
        pnlLayout.Controls.Add(Me.Label59)
        Me.Label60.Name = "Label60"
        pnlLayout.Controls.Add(Me.Label60)
        Me.Label61.Name = "Label61"
        pnlLayout.Controls.Add(Me.Label61)
        Me.Label62.Name = "Label62"
        pnlLayout.Controls.Add(Me.Label62)
        Me.Label63.Name = "Label63"
        pnlLayout.Controls.Add(Me.Label63)
        Me.Label64.Name = "Label64"
        pnlLayout.Controls.Add(Me.Label64)
        Me.Label65.Name = "Label65"
        pnlLayout.Controls.Add(Me.Label65)
        Me.Label66.Name = "Label66"
        pnlLayout.Controls.Add(Me.Label66)
        Me.Label67.Name = "Label67"
        pnlLayout.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        pnlLayout.Controls.Add(Me.Label68)
        Me.TextBox13.Name = "TextBox13"
        pnlLayout.Controls.Add(Me.TextBox13)
        Me.ComboBox40.Name = "ComboBox40"
        pnlLayout.Controls.Add(Me.ComboBox40)
        Me.ComboBox41.Name = "ComboBox41"
        pnlLayout.Controls.Add(Me.ComboBox41)
        Me.ComboBox42.Name = "ComboBox42"
        pnlLayout.Controls.Add(Me.ComboBox42)
        Me.ComboBox43.Name = "ComboBox43"
        pnlLayout.Controls.Add(Me.ComboBox43)
        Me.ComboBox44.Name = "ComboBox44"
        pnlLayout.Controls.Add(Me.ComboBox44)
        Me.ComboBox45.Name = "ComboBox45"
        pnlLayout.Controls.Add(Me.ComboBox45)
        Me.ComboBox46.Name = "ComboBox46"
        pnlLayout.Controls.Add(Me.ComboBox46)
        Me.ComboBox47.Name = "ComboBox47"
        pnlLayout.Controls.Add(Me.ComboBox47)
        Me.ComboBox48.Name = "ComboBox48"
        pnlLayout.Controls.Add(Me.ComboBox48)
        Me.TextBox14.Name = "TextBox14"
        pnlLayout.Controls.Add(Me.TextBox14)
        Me.TextBox17.Name = "TextBox17"
        pnlLayout.Controls.Add(Me.TextBox17)
        Me.Label69.Name = "Label69"
        pnlLayout.Controls.Add(Me.Label69)
        Me.Label70.Name = "Label70"
        pnlLayout.Controls.Add(Me.Label70)
        Me.Label71.Name = "Label71"
        pnlLayout.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        pnlLayout.Controls.Add(Me.Label72)
        Me.Label73.Name = "Label73"
        pnlLayout.Controls.Add(Me.Label73)
        Me.Label74.Name = "Label74"
        pnlLayout.Controls.Add(Me.Label74)
        Me.Label75.Name = "Label75"
        pnlLayout.Controls.Add(Me.Label75)
        Me.Label76.Name = "Label76"
        pnlLayout.Controls.Add(Me.Label76)
        Me.Label77.Name = "Label77"
        pnlLayout.Controls.Add(Me.Label77)
        Me.Label78.Name = "Label78"
        pnlLayout.Controls.Add(Me.Label78)
        Me.Label79.Name = "Label79"
        pnlLayout.Controls.Add(Me.Label79)
        Me.Label80.Name = "Label80"
        pnlLayout.Controls.Add(Me.Label80)
        Me.Label81.Name = "Label81"
        pnlLayout.Controls.Add(Me.Label81)
        Me.TextBox18.Name = "TextBox18"
        pnlLayout.Controls.Add(Me.TextBox18)
        Me.ComboBox50.Name = "ComboBox50"
        pnlLayout.Controls.Add(Me.ComboBox50)
        Me.ComboBox51.Name = "ComboBox51"
        pnlLayout.Controls.Add(Me.ComboBox51)
        Me.ComboBox52.Name = "ComboBox52"
        pnlLayout.Controls.Add(Me.ComboBox52)
        Me.ComboBox53.Name = "ComboBox53"
        pnlLayout.Controls.Add(Me.ComboBox53)
        Me.ComboBox54.Name = "ComboBox54"
        pnlLayout.Controls.Add(Me.ComboBox54)
        Me.ComboBox55.Name = "ComboBox55"
        pnlLayout.Controls.Add(Me.ComboBox55)
        Me.ComboBox56.Name = "ComboBox56"
        pnlLayout.Controls.Add(Me.ComboBox56)
        Me.ComboBox57.Name = "ComboBox57"
        pnlLayout.Controls.Add(Me.ComboBox57)
        Me.ComboBox58.Name = "ComboBox58"
        pnlLayout.Controls.Add(Me.ComboBox58)
        Me.TextBox19.Name = "TextBox19"
        pnlLayout.Controls.Add(Me.TextBox19)
        Me.TextBox20.Name = "TextBox20"
        pnlLayout.Controls.Add(Me.TextBox20)
        Me.Label82.Name = "Label82"
        pnlLayout.Controls.Add(Me.Label82)
        Me.Label83.Name = "Label83"
        pnlLayout.Controls.Add(Me.Label83)
        Me.Label84.Name = "Label84"
        pnlLayout.Controls.Add(Me.Label84)
        Me.Label85.Name = "Label85"
        pnlLayout.Controls.Add(Me.Label85)
        Me.Label86.Name = "Label86"
        pnlLayout.Controls.Add(Me.Label86)
        Me.Label87.Name = "Label87"
        pnlLayout.Controls.Add(Me.Label87)
        Me.Label88.Name = "Label88"
        pnlLayout.Controls.Add(Me.Label88)
        Me.Label89.Name = "Label89"
        pnlLayout.Controls.Add(Me.Label89)
        Me.Label90.Name = "Label90"
        pnlLayout.Controls.Add(Me.Label90)
        Me.Label91.Name = "Label91"
        pnlLayout.Controls.Add(Me.Label91)
        Me.Label92.Name = "Label92"
        pnlLayout.Controls.Add(Me.Label92)
        Me.Label93.Name = "Label93"
        pnlLayout.Controls.Add(Me.Label93)
        Me.Label94.Name = "Label94"
        pnlLayout.Controls.Add(Me.Label94)
        Me.TextBox21.Name = "TextBox21"
        pnlLayout.Controls.Add(Me.TextBox21)
        Me.ComboBox60.Name = "ComboBox60"
        pnlLayout.Controls.Add(Me.ComboBox60)
        Me.ComboBox61.Name = "ComboBox61"
        pnlLayout.Controls.Add(Me.ComboBox61)
        Me.ComboBox62.Name = "ComboBox62"
        pnlLayout.Controls.Add(Me.ComboBox62)
        Me.ComboBox63.Name = "ComboBox63"
        pnlLayout.Controls.Add(Me.ComboBox63)
        Me.ComboBox64.Name = "ComboBox64"
        pnlLayout.Controls.Add(Me.ComboBox64)
        Me.ComboBox65.Name = "ComboBox65"
        pnlLayout.Controls.Add(Me.ComboBox65)
        Me.Label164.Name = "Label164"
        pnlLayout.Controls.Add(Me.Label164)
        Me.ddMessageFont.Name = "ddMessageFont"
        pnlLayout.Controls.Add(Me.ddMessageFont)
        Me.Label165.Name = "Label165"
        pnlLayout.Controls.Add(Me.Label165)
        Me.Label166.Name = "Label166"
        pnlLayout.Controls.Add(Me.Label166)
        Me.txtEmailFooter.Name = "txtEmailFooter"
        pnlLayout.Controls.Add(Me.txtEmailFooter)
        Me.Label167.Name = "Label167"
        pnlLayout.Controls.Add(Me.Label167)
        Me.txtBorderWidth.Name = "txtBorderWidth"
        pnlLayout.Controls.Add(Me.txtBorderWidth)
        Me.Label168.Name = "Label168"
        pnlLayout.Controls.Add(Me.Label168)
        Me.txtGenericAdBanner.Name = "txtGenericAdBanner"
        pnlLayout.Controls.Add(Me.txtGenericAdBanner)
        Me.Label169.Name = "Label169"
        pnlLayout.Controls.Add(Me.Label169)
        Me.chkShowURL.Name = "chkShowURL"
        pnlLayout.Controls.Add(Me.chkShowURL)
        Me.chkShowAllReps.Name = "chkShowAllReps"
        pnlLayout.Controls.Add(Me.chkShowAllReps)
        Me.chkShowRepPersonalEmail.Name = "chkShowRepPersonalEmail"
        pnlLayout.Controls.Add(Me.chkShowRepPersonalEmail)
        Me.chkShowEmail.Name = "chkShowEmail"
        pnlLayout.Controls.Add(Me.chkShowEmail)
        Me.chkShowFax.Name = "chkShowFax"
        pnlLayout.Controls.Add(Me.chkShowFax)
        Me.chkShowMessage.Name = "chkShowMessage"
        pnlLayout.Controls.Add(Me.chkShowMessage)
        Me.chkShowMapLink.Name = "chkShowMapLink"
        pnlLayout.Controls.Add(Me.chkShowMapLink)
        Me.chkShowAllCategories.Name = "chkShowAllCategories"
        pnlLayout.Controls.Add(Me.chkShowAllCategories)
        Me.chkShowMainContact.Name = "chkShowMainContact"
        pnlLayout.Controls.Add(Me.chkShowMainContact)
        Me.chkRotateMembers.Name = "chkRotateMembers"
        pnlLayout.Controls.Add(Me.chkRotateMembers)
        Me.chkShowPhone2.Name = "chkShowPhone2"
        pnlLayout.Controls.Add(Me.chkShowPhone2)
        Me.chkShowMemberSince.Name = "chkShowMemberSince"
        pnlLayout.Controls.Add(Me.chkShowMemberSince)
        Me.Label170.Name = "Label170"
        pnlLayout.Controls.Add(Me.Label170)
        Me.txtAdminEmail.Name = "txtAdminEmail"
        pnlLayout.Controls.Add(Me.txtAdminEmail)
        Me.Label173.Name = "Label173"
        pnlLayout.Controls.Add(Me.Label173)
        Me.txtDaysToStoreLoginCookie.Name = "txtDaysToStoreLoginCookie"
        pnlLayout.Controls.Add(Me.txtDaysToStoreLoginCookie)
        Me.Label174.Name = "Label174"
        pnlLayout.Controls.Add(Me.Label174)
        Me.txtBadMemberLogoURL.Name = "txtBadMemberLogoURL"
        pnlLayout.Controls.Add(Me.txtBadMemberLogoURL)
        Me.Label175.Name = "Label175"
        pnlLayout.Controls.Add(Me.Label175)
        Me.txtGoodMemberLogoURL.Name = "txtGoodMemberLogoURL"
        pnlLayout.Controls.Add(Me.txtGoodMemberLogoURL)
        Me.Label176.Name = "Label176"
        pnlLayout.Controls.Add(Me.Label176)
        Me.txtPay.Name = "txtPay"
        pnlLayout.Controls.Add(Me.txtPay)
        Me.chkEnableWhosWho.Name = "chkEnableWhosWho"
        pnlLayout.Controls.Add(Me.chkEnableWhosWho)
        Me.CheckBox1.Name = "CheckBox1"
        pnlLayout.Controls.Add(Me.CheckBox1)
        Me.chkEnableNews.Name = "chkEnableNews"
        pnlLayout.Controls.Add(Me.chkEnableNews)
        Me.chkAllowProfileUpdate.Name = "chkAllowProfileUpdate"
        pnlLayout.Controls.Add(Me.chkAllowProfileUpdate)
        Me.chkAllowDuesPayOnline.Name = "chkAllowDuesPayOnline"
        pnlLayout.Controls.Add(Me.chkAllowDuesPayOnline)
        Me.chkAllowCouponUpdate.Name = "chkAllowCouponUpdate"
        pnlLayout.Controls.Add(Me.chkAllowCouponUpdate)
        Me.chkApprovalRequired.Name = "chkApprovalRequired"
        pnlLayout.Controls.Add(Me.chkApprovalRequired)
        Me.Label171.Name = "Label171"
        pnlLayout.Controls.Add(Me.Label171)
        Me.txtCouponAdminEmail.Name = "txtCouponAdminEmail"
        pnlLayout.Controls.Add(Me.txtCouponAdminEmail)
        Me.Label177.Name = "Label177"
        pnlLayout.Controls.Add(Me.Label177)
        Me.TextBox39.Name = "TextBox39"
        pnlLayout.Controls.Add(Me.TextBox39)
        Me.Label179.Name = "Label179"
        pnlLayout.Controls.Add(Me.Label179)
        Me.txtModuleName.Name = "txtModuleName"
        pnlLayout.Controls.Add(Me.txtModuleName)
        Me.chkAllowEventCategorySelect.Name = "chkAllowEventCategorySelect"
        pnlLayout.Controls.Add(Me.chkAllowEventCategorySelect)
        Me.Label172.Name = "Label172"
        pnlLayout.Controls.Add(Me.Label172)
        Me.TextBox37.Name = "TextBox37"
        pnlLayout.Controls.Add(Me.TextBox37)
        Me.CheckBox4.Name = "CheckBox4"
        pnlLayout.Controls.Add(Me.CheckBox4)
        Me.CheckBox5.Name = "CheckBox5"
        pnlLayout.Controls.Add(Me.CheckBox5)
        Me.CheckBox6.Name = "CheckBox6"
        pnlLayout.Controls.Add(Me.CheckBox6)
        Me.CheckBox7.Name = "CheckBox7"
        pnlLayout.Controls.Add(Me.CheckBox7)
        Me.CheckBox8.Name = "CheckBox8"
        pnlLayout.Controls.Add(Me.CheckBox8)
        Me.CheckBox9.Name = "CheckBox9"
        pnlLayout.Controls.Add(Me.CheckBox9)
        Me.Label178.Name = "Label178"
        pnlLayout.Controls.Add(Me.Label178)
        Me.txtEcommAdminEmail.Name = "txtEcommAdminEmail"
        pnlLayout.Controls.Add(Me.txtEcommAdminEmail)
        Me.chkAllowCanadainShipping.Name = "chkAllowCanadainShipping"
        pnlLayout.Controls.Add(Me.chkAllowCanadainShipping)
        Me.txtTPNClientCode.Name = "txtTPNClientCode"
        pnlLayout.Controls.Add(Me.txtTPNClientCode)
        Me.Label180.Name = "Label180"
        pnlLayout.Controls.Add(Me.Label180)
        Me.txtCCEmail.Name = "txtCCEmail"
        pnlLayout.Controls.Add(Me.txtCCEmail)
        Me.Label181.Name = "Label181"
        pnlLayout.Controls.Add(Me.Label181)
        Me.chkAllowMBShipping.Name = "chkAllowMBShipping"
        pnlLayout.Controls.Add(Me.chkAllowMBShipping)
        Me.chkAcceptVisa.Name = "chkAcceptVisa"
        pnlLayout.Controls.Add(Me.chkAcceptVisa)
        Me.chkAcceptMasterCard.Name = "chkAcceptMasterCard"
        pnlLayout.Controls.Add(Me.chkAcceptMasterCard)
        Me.chkAllowAmex.Name = "chkAllowAmex"
        pnlLayout.Controls.Add(Me.chkAllowAmex)
        Me.chkAllowJapCC.Name = "chkAllowJapCC"
        pnlLayout.Controls.Add(Me.chkAllowJapCC)
        Me.CheckBox2.Name = "CheckBox2"
        pnlLayout.Controls.Add(Me.CheckBox2)
        Me.CheckBox10.Name = "CheckBox10"
        pnlLayout.Controls.Add(Me.CheckBox10)
        Me.TextBox38.Name = "TextBox38"
        pnlLayout.Controls.Add(Me.TextBox38)
        Me.Label182.Name = "Label182"
        pnlLayout.Controls.Add(Me.Label182)
        Me.TextBox41.Name = "TextBox41"
        pnlLayout.Controls.Add(Me.TextBox41)
        Me.CheckBox11.Name = "CheckBox11"
        pnlLayout.Controls.Add(Me.CheckBox11)
        Me.Label184.Name = "Label184"
        pnlLayout.Controls.Add(Me.Label184)
        Me.FontItalicCheckBox.Name = "FontItalicCheckBox"
        pnlLayout.Controls.Add(Me.FontItalicCheckBox)
        Me.HorizontalOffSetTextBox.Name = "HorizontalOffSetTextBox"
        pnlLayout.Controls.Add(Me.HorizontalOffSetTextBox)
        Me.VerticalOffSetTextBox.Name = "VerticalOffSetTextBox"
        pnlLayout.Controls.Add(Me.VerticalOffSetTextBox)
        Me.txtWMForeColor.Name = "txtWMForeColor"
        pnlLayout.Controls.Add(Me.txtWMForeColor)
        Me.FontUnderlineCheckBox.Name = "FontUnderlineCheckBox"
        pnlLayout.Controls.Add(Me.FontUnderlineCheckBox)
        Me.FontSizeTextBox.Name = "FontSizeTextBox"
        pnlLayout.Controls.Add(Me.FontSizeTextBox)
        Me.txtWMMenuStyleBackColor.Name = "txtWMMenuStyleBackColor"
        pnlLayout.Controls.Add(Me.txtWMMenuStyleBackColor)
        Me.txtWMMenuStyleBorderColor.Name = "txtWMMenuStyleBorderColor"
        pnlLayout.Controls.Add(Me.txtWMMenuStyleBorderColor)
        Me.MenuStyleBorderWidthTextBox.Name = "MenuStyleBorderWidthTextBox"
        pnlLayout.Controls.Add(Me.MenuStyleBorderWidthTextBox)
        Me.MenuStyleFontBoldCheckBox.Name = "MenuStyleFontBoldCheckBox"
        pnlLayout.Controls.Add(Me.MenuStyleFontBoldCheckBox)
        Me.MenuStyleFontItalicCheckBox.Name = "MenuStyleFontItalicCheckBox"
        pnlLayout.Controls.Add(Me.MenuStyleFontItalicCheckBox)
        Me.MenuStyleFontUnderlineCheckBox.Name = "MenuStyleFontUnderlineCheckBox"
        pnlLayout.Controls.Add(Me.MenuStyleFontUnderlineCheckBox)
        Me.MenuStyleFontSizeTextBox.Name = "MenuStyleFontSizeTextBox"
        pnlLayout.Controls.Add(Me.MenuStyleFontSizeTextBox)
        Me.txtWBMenuStyleForeColor.Name = "txtWBMenuStyleForeColor"
        pnlLayout.Controls.Add(Me.txtWBMenuStyleForeColor)
        Me.MenuStyleHeightTextBox.Name = "MenuStyleHeightTextBox"
        pnlLayout.Controls.Add(Me.MenuStyleHeightTextBox)
        Me.MenuStyleWidthTextBox.Name = "MenuStyleWidthTextBox"
        pnlLayout.Controls.Add(Me.MenuStyleWidthTextBox)
        Me.txtWMHoverStyleBackColor.Name = "txtWMHoverStyleBackColor"
        pnlLayout.Controls.Add(Me.txtWMHoverStyleBackColor)
        Me.txtWMHoverStyleBorderColor.Name = "txtWMHoverStyleBorderColor"
        pnlLayout.Controls.Add(Me.txtWMHoverStyleBorderColor)
        Me.HoverStyleBorderWidthTextBox.Name = "HoverStyleBorderWidthTextBox"
        pnlLayout.Controls.Add(Me.HoverStyleBorderWidthTextBox)
        Me.HoverStyleFontBoldCheckBox.Name = "HoverStyleFontBoldCheckBox"
        pnlLayout.Controls.Add(Me.HoverStyleFontBoldCheckBox)
        Me.HoverStyleFontItalicCheckBox.Name = "HoverStyleFontItalicCheckBox"
        pnlLayout.Controls.Add(Me.HoverStyleFontItalicCheckBox)
        Me.HoverStyleFontUnderlineCheckBox.Name = "HoverStyleFontUnderlineCheckBox"
        pnlLayout.Controls.Add(Me.HoverStyleFontUnderlineCheckBox)
        Me.HoverStyleFontSizeTextBox.Name = "HoverStyleFontSizeTextBox"
        pnlLayout.Controls.Add(Me.HoverStyleFontSizeTextBox)
        Me.txtWMHoverStyleForeColor.Name = "txtWMHoverStyleForeColor"
        pnlLayout.Controls.Add(Me.txtWMHoverStyleForeColor)
        Me.HoverStyleHeightTextBox.Name = "HoverStyleHeightTextBox"
        pnlLayout.Controls.Add(Me.HoverStyleHeightTextBox)
        Me.HoverStyleWidthTextBox.Name = "HoverStyleWidthTextBox"
        pnlLayout.Controls.Add(Me.HoverStyleWidthTextBox)
        Me.ddFontNameTextBox.Name = "ddFontNameTextBox"
        pnlLayout.Controls.Add(Me.ddFontNameTextBox)
        Me.ddMenuStyleFontName.Name = "ddMenuStyleFontName"
        pnlLayout.Controls.Add(Me.ddMenuStyleFontName)
        Me.ddHoverStyleFontName.Name = "ddHoverStyleFontName"
        pnlLayout.Controls.Add(Me.ddHoverStyleFontName)
        Me.ddBorderStyle.Name = "ddBorderStyle"
        pnlLayout.Controls.Add(Me.ddBorderStyle)
        Me.ddMenuStyleBorderStyle.Name = "ddMenuStyleBorderStyle"
        pnlLayout.Controls.Add(Me.ddMenuStyleBorderStyle)
        Me.ddHoverStyleBorderStyle.Name = "ddHoverStyleBorderStyle"
        pnlLayout.Controls.Add(Me.ddHoverStyleBorderStyle)
        Me.chkAllowDiscover.Name = "chkAllowDiscover"
        pnlLayout.Controls.Add(Me.chkAllowDiscover)
        Me.chkAllowChangeQty.Name = "chkAllowChangeQty"
        pnlLayout.Controls.Add(Me.chkAllowChangeQty)
        Me.chkAllowMemberPricing.Name = "chkAllowMemberPricing"
        pnlLayout.Controls.Add(Me.chkAllowMemberPricing)
        Me.Label206.Name = "Label206"
        pnlLayout.Controls.Add(Me.Label206)
        Me.Label205.Name = "Label205"
        pnlLayout.Controls.Add(Me.Label205)
        Me.txtSalesTax.Name = "txtSalesTax"
        pnlLayout.Controls.Add(Me.txtSalesTax)
        Me.txtStartOrderNumber.Name = "txtStartOrderNumber"
        pnlLayout.Controls.Add(Me.txtStartOrderNumber)
        Me.chkOverrideCSS.Name = "chkOverrideCSS"
        pnlLayout.Controls.Add(Me.chkOverrideCSS)
        Me.lnkloadSampleCSS.Name = "lnkloadSampleCSS"
        pnlLayout.Controls.Add(Me.lnkloadSampleCSS)
        Me.chkeComAdvancedDetailPage.Name = "chkeComAdvancedDetailPage"
        pnlLayout.Controls.Add(Me.chkeComAdvancedDetailPage)
        Me.advancedDetailPageLabel.Name = "advancedDetailPageLabel"
        pnlLayout.Controls.Add(Me.advancedDetailPageLabel)
        Me.txtGlobalSHFormula.Name = "txtGlobalSHFormula"
        pnlLayout.Controls.Add(Me.txtGlobalSHFormula)
        Me.ddGlobalSHItemNum.Name = "ddGlobalSHItemNum"
        pnlLayout.Controls.Add(Me.ddGlobalSHItemNum)
        Me.lblGlobalSHItemNum.Name = "lblGlobalSHItemNum"
        pnlLayout.Controls.Add(Me.lblGlobalSHItemNum)
        Me.chkGlobalSH.Name = "chkGlobalSH"
        pnlLayout.Controls.Add(Me.chkGlobalSH)
        Me.Label208.Name = "Label208"
        pnlLayout.Controls.Add(Me.Label208)
        Me.Label207.Name = "Label207"
        pnlLayout.Controls.Add(Me.Label207)
        Me.chkDoNotDisplayTransactionHistory.Name = "chkDoNotDisplayTransactionHistory"
        pnlLayout.Controls.Add(Me.chkDoNotDisplayTransactionHistory)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtWelcomeMessage.Name = "txtWelcomeMessage"
        pnlLayout.Controls.Add(Me.txtWelcomeMessage)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.cmdDone.Name = "cmdDone"
        pnlLayout.Controls.Add(Me.cmdDone)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.TabControl3.Name = "TabControl3"
        pnlLayout.Controls.Add(Me.TabControl3)
        Me.ComboBox107.Name = "ComboBox107"
        pnlLayout.Controls.Add(Me.ComboBox107)
        Me.ComboBox108.Name = "ComboBox108"
        pnlLayout.Controls.Add(Me.ComboBox108)
        Me.ComboBox109.Name = "ComboBox109"
        pnlLayout.Controls.Add(Me.ComboBox109)
        Me.TextBox15.Name = "TextBox15"
        pnlLayout.Controls.Add(Me.TextBox15)
        Me.TextBox16.Name = "TextBox16"
        pnlLayout.Controls.Add(Me.TextBox16)
        Me.GroupBox7.Name = "GroupBox7"
        pnlLayout.Controls.Add(Me.GroupBox7)
        Me.Label120.Name = "Label120"
        pnlLayout.Controls.Add(Me.Label120)
        Me.txtCSS.Name = "txtCSS"
        pnlLayout.Controls.Add(Me.txtCSS)
        Me.Label121.Name = "Label121"
        pnlLayout.Controls.Add(Me.Label121)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.TabControl4.Name = "TabControl4"
        pnlLayout.Controls.Add(Me.TabControl4)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.Label25.Name = "Label25"
        pnlLayout.Controls.Add(Me.Label25)
        Me.Label26.Name = "Label26"
        pnlLayout.Controls.Add(Me.Label26)
        Me.Label27.Name = "Label27"
        pnlLayout.Controls.Add(Me.Label27)
        Me.Label28.Name = "Label28"
        pnlLayout.Controls.Add(Me.Label28)
        Me.Label29.Name = "Label29"
        pnlLayout.Controls.Add(Me.Label29)
        Me.Label30.Name = "Label30"
        pnlLayout.Controls.Add(Me.Label30)
        Me.Label31.Name = "Label31"
        pnlLayout.Controls.Add(Me.Label31)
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
        Me.GroupBox3.Name = "GroupBox3"
        pnlLayout.Controls.Add(Me.GroupBox3)
        Me.Label51.Name = "Label51"
        pnlLayout.Controls.Add(Me.Label51)
        Me.GroupBox4.Name = "GroupBox4"
        pnlLayout.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Name = "GroupBox5"
        pnlLayout.Controls.Add(Me.GroupBox5)
        Me.GroupBox6.Name = "GroupBox6"
        pnlLayout.Controls.Add(Me.GroupBox6)
        Me.GroupBox8.Name = "GroupBox8"
        pnlLayout.Controls.Add(Me.GroupBox8)
        Me.GroupBox9.Name = "GroupBox9"
        pnlLayout.Controls.Add(Me.GroupBox9)
        Me.GroupBox10.Name = "GroupBox10"
        pnlLayout.Controls.Add(Me.GroupBox10)
        Me.GroupBox11.Name = "GroupBox11"
        pnlLayout.Controls.Add(Me.GroupBox11)
        Me.txtGSHeaderBorderColor.Name = "txtGSHeaderBorderColor"
        pnlLayout.Controls.Add(Me.txtGSHeaderBorderColor)
        Me.ddGSHeaderBorderStyle.Name = "ddGSHeaderBorderStyle"
        pnlLayout.Controls.Add(Me.ddGSHeaderBorderStyle)
        Me.ddGSHeaderTextFormation.Name = "ddGSHeaderTextFormation"
        pnlLayout.Controls.Add(Me.ddGSHeaderTextFormation)
        Me.ddGSHeaderTextAlign.Name = "ddGSHeaderTextAlign"
        pnlLayout.Controls.Add(Me.ddGSHeaderTextAlign)
        Me.ddGSHeaderBorderWidth.Name = "ddGSHeaderBorderWidth"
        pnlLayout.Controls.Add(Me.ddGSHeaderBorderWidth)
        Me.ddGSHeaderTextDecoration.Name = "ddGSHeaderTextDecoration"
        pnlLayout.Controls.Add(Me.ddGSHeaderTextDecoration)
        Me.ddGSHeaderFontWeight.Name = "ddGSHeaderFontWeight"
        pnlLayout.Controls.Add(Me.ddGSHeaderFontWeight)
        Me.ddGSHeaderFontVariant.Name = "ddGSHeaderFontVariant"
        pnlLayout.Controls.Add(Me.ddGSHeaderFontVariant)
        Me.ddGSHeaderFontSize.Name = "ddGSHeaderFontSize"
        pnlLayout.Controls.Add(Me.ddGSHeaderFontSize)
        Me.ddGSHeaderFontStyle.Name = "ddGSHeaderFontStyle"
        pnlLayout.Controls.Add(Me.ddGSHeaderFontStyle)
        Me.ddGSHeaderFontFamily.Name = "ddGSHeaderFontFamily"
        pnlLayout.Controls.Add(Me.ddGSHeaderFontFamily)
        Me.txtGSHeaderForeColor.Name = "txtGSHeaderForeColor"
        pnlLayout.Controls.Add(Me.txtGSHeaderForeColor)
        Me.txtGSHeaderBackColor.Name = "txtGSHeaderBackColor"
        pnlLayout.Controls.Add(Me.txtGSHeaderBackColor)
        Me.TextBox1.Name = "TextBox1"
        pnlLayout.Controls.Add(Me.TextBox1)
        Me.ComboBox1.Name = "ComboBox1"
        pnlLayout.Controls.Add(Me.ComboBox1)
        Me.ComboBox2.Name = "ComboBox2"
        pnlLayout.Controls.Add(Me.ComboBox2)
        Me.ComboBox3.Name = "ComboBox3"
        pnlLayout.Controls.Add(Me.ComboBox3)
        Me.ComboBox4.Name = "ComboBox4"
        pnlLayout.Controls.Add(Me.ComboBox4)
        Me.ComboBox5.Name = "ComboBox5"
        pnlLayout.Controls.Add(Me.ComboBox5)
        Me.ComboBox6.Name = "ComboBox6"
        pnlLayout.Controls.Add(Me.ComboBox6)
        Me.ComboBox7.Name = "ComboBox7"
        pnlLayout.Controls.Add(Me.ComboBox7)
        Me.ComboBox8.Name = "ComboBox8"
        pnlLayout.Controls.Add(Me.ComboBox8)
        Me.ComboBox9.Name = "ComboBox9"
        pnlLayout.Controls.Add(Me.ComboBox9)
        Me.TextBox2.Name = "TextBox2"
        pnlLayout.Controls.Add(Me.TextBox2)
        Me.TextBox3.Name = "TextBox3"
        pnlLayout.Controls.Add(Me.TextBox3)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.ddGSBodyFontFamily.Name = "ddGSBodyFontFamily"
        pnlLayout.Controls.Add(Me.ddGSBodyFontFamily)
        Me.TabControl2.Name = "TabControl2"
        pnlLayout.Controls.Add(Me.TabControl2)
        Me.TextBox4.Name = "TextBox4"
        pnlLayout.Controls.Add(Me.TextBox4)
        Me.ComboBox10.Name = "ComboBox10"
        pnlLayout.Controls.Add(Me.ComboBox10)
        Me.ComboBox11.Name = "ComboBox11"
        pnlLayout.Controls.Add(Me.ComboBox11)
        Me.ComboBox12.Name = "ComboBox12"
        pnlLayout.Controls.Add(Me.ComboBox12)
        Me.ComboBox13.Name = "ComboBox13"
        pnlLayout.Controls.Add(Me.ComboBox13)
        Me.ComboBox14.Name = "ComboBox14"
        pnlLayout.Controls.Add(Me.ComboBox14)
        Me.ComboBox15.Name = "ComboBox15"
        pnlLayout.Controls.Add(Me.ComboBox15)
        Me.ComboBox16.Name = "ComboBox16"
        pnlLayout.Controls.Add(Me.ComboBox16)
        Me.ComboBox17.Name = "ComboBox17"
        pnlLayout.Controls.Add(Me.ComboBox17)
        Me.ComboBox18.Name = "ComboBox18"
        pnlLayout.Controls.Add(Me.ComboBox18)
        Me.TextBox5.Name = "TextBox5"
        pnlLayout.Controls.Add(Me.TextBox5)
        Me.TextBox6.Name = "TextBox6"
        pnlLayout.Controls.Add(Me.TextBox6)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        pnlLayout.Controls.Add(Me.Label22)
        Me.Label23.Name = "Label23"
        pnlLayout.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        pnlLayout.Controls.Add(Me.Label24)
        Me.Label38.Name = "Label38"
        pnlLayout.Controls.Add(Me.Label38)
        Me.Label39.Name = "Label39"
        pnlLayout.Controls.Add(Me.Label39)
        Me.Label40.Name = "Label40"
        pnlLayout.Controls.Add(Me.Label40)
        Me.Label41.Name = "Label41"
        pnlLayout.Controls.Add(Me.Label41)
        Me.TextBox7.Name = "TextBox7"
        pnlLayout.Controls.Add(Me.TextBox7)
        Me.ComboBox20.Name = "ComboBox20"
        pnlLayout.Controls.Add(Me.ComboBox20)
        Me.ComboBox21.Name = "ComboBox21"
        pnlLayout.Controls.Add(Me.ComboBox21)
        Me.ComboBox22.Name = "ComboBox22"
        pnlLayout.Controls.Add(Me.ComboBox22)
        Me.ComboBox23.Name = "ComboBox23"
        pnlLayout.Controls.Add(Me.ComboBox23)
        Me.ComboBox24.Name = "ComboBox24"
        pnlLayout.Controls.Add(Me.ComboBox24)
        Me.ComboBox25.Name = "ComboBox25"
        pnlLayout.Controls.Add(Me.ComboBox25)
        Me.ComboBox26.Name = "ComboBox26"
        pnlLayout.Controls.Add(Me.ComboBox26)
        Me.ComboBox27.Name = "ComboBox27"
        pnlLayout.Controls.Add(Me.ComboBox27)
        Me.ComboBox28.Name = "ComboBox28"
        pnlLayout.Controls.Add(Me.ComboBox28)
        Me.TextBox8.Name = "TextBox8"
        pnlLayout.Controls.Add(Me.TextBox8)
        Me.TextBox9.Name = "TextBox9"
        pnlLayout.Controls.Add(Me.TextBox9)
        Me.Label42.Name = "Label42"
        pnlLayout.Controls.Add(Me.Label42)
        Me.Label43.Name = "Label43"
        pnlLayout.Controls.Add(Me.Label43)
        Me.Label44.Name = "Label44"
        pnlLayout.Controls.Add(Me.Label44)
        Me.Label45.Name = "Label45"
        pnlLayout.Controls.Add(Me.Label45)
        Me.Label46.Name = "Label46"
        pnlLayout.Controls.Add(Me.Label46)
        Me.Label47.Name = "Label47"
        pnlLayout.Controls.Add(Me.Label47)
        Me.Label48.Name = "Label48"
        pnlLayout.Controls.Add(Me.Label48)
        Me.Label49.Name = "Label49"
        pnlLayout.Controls.Add(Me.Label49)
        Me.Label50.Name = "Label50"
        pnlLayout.Controls.Add(Me.Label50)
        Me.Label52.Name = "Label52"
        pnlLayout.Controls.Add(Me.Label52)
        Me.Label53.Name = "Label53"
        pnlLayout.Controls.Add(Me.Label53)
        Me.Label54.Name = "Label54"
        pnlLayout.Controls.Add(Me.Label54)
        Me.Label138.Name = "Label138"
        pnlLayout.Controls.Add(Me.Label138)
        Me.Label139.Name = "Label139"
        pnlLayout.Controls.Add(Me.Label139)
        Me.Label140.Name = "Label140"
        pnlLayout.Controls.Add(Me.Label140)
        Me.Label141.Name = "Label141"
        pnlLayout.Controls.Add(Me.Label141)
        Me.Label142.Name = "Label142"
        pnlLayout.Controls.Add(Me.Label142)
        Me.Label143.Name = "Label143"
        pnlLayout.Controls.Add(Me.Label143)
        Me.Label144.Name = "Label144"
        pnlLayout.Controls.Add(Me.Label144)
        Me.Label145.Name = "Label145"
        pnlLayout.Controls.Add(Me.Label145)
        Me.Label146.Name = "Label146"
        pnlLayout.Controls.Add(Me.Label146)
        Me.Label147.Name = "Label147"
        pnlLayout.Controls.Add(Me.Label147)
        Me.Label148.Name = "Label148"
        pnlLayout.Controls.Add(Me.Label148)
        Me.ddECSTitleFontFamily.Name = "ddECSTitleFontFamily"
        pnlLayout.Controls.Add(Me.ddECSTitleFontFamily)
        Me.ddECSDayHeaderFontFamily.Name = "ddECSDayHeaderFontFamily"
        pnlLayout.Controls.Add(Me.ddECSDayHeaderFontFamily)
        Me.ddECSDayFontFamily.Name = "ddECSDayFontFamily"
        pnlLayout.Controls.Add(Me.ddECSDayFontFamily)
        Me.ddECSWeekendDayFontFamily.Name = "ddECSWeekendDayFontFamily"
        pnlLayout.Controls.Add(Me.ddECSWeekendDayFontFamily)
        Me.ddECSOtherMonthDayFontFamily.Name = "ddECSOtherMonthDayFontFamily"
        pnlLayout.Controls.Add(Me.ddECSOtherMonthDayFontFamily)
        Me.ddECSSelectedDayFontFamily.Name = "ddECSSelectedDayFontFamily"
        pnlLayout.Controls.Add(Me.ddECSSelectedDayFontFamily)
        Me.ddELSHeaderFontFamily.Name = "ddELSHeaderFontFamily"
        pnlLayout.Controls.Add(Me.ddELSHeaderFontFamily)
        Me.ddELSBodyFontFamily.Name = "ddELSBodyFontFamily"
        pnlLayout.Controls.Add(Me.ddELSBodyFontFamily)
        Me.GroupBox12.Name = "GroupBox12"
        pnlLayout.Controls.Add(Me.GroupBox12)
        Me.TextBox33.Name = "TextBox33"
        pnlLayout.Controls.Add(Me.TextBox33)
        Me.TextBox34.Name = "TextBox34"
        pnlLayout.Controls.Add(Me.TextBox34)
        Me.TextBox35.Name = "TextBox35"
        pnlLayout.Controls.Add(Me.TextBox35)
        Me.Label149.Name = "Label149"
        pnlLayout.Controls.Add(Me.Label149)
        Me.Label150.Name = "Label150"
        pnlLayout.Controls.Add(Me.Label150)
        Me.Label151.Name = "Label151"
        pnlLayout.Controls.Add(Me.Label151)
        Me.Label152.Name = "Label152"
        pnlLayout.Controls.Add(Me.Label152)
        Me.Label153.Name = "Label153"
        pnlLayout.Controls.Add(Me.Label153)
        Me.Label154.Name = "Label154"
        pnlLayout.Controls.Add(Me.Label154)
        Me.Label155.Name = "Label155"
        pnlLayout.Controls.Add(Me.Label155)
        Me.Label156.Name = "Label156"
        pnlLayout.Controls.Add(Me.Label156)
        Me.Label157.Name = "Label157"
        pnlLayout.Controls.Add(Me.Label157)
        Me.Label158.Name = "Label158"
        pnlLayout.Controls.Add(Me.Label158)
        Me.Label159.Name = "Label159"
        pnlLayout.Controls.Add(Me.Label159)
        Me.Label160.Name = "Label160"
        pnlLayout.Controls.Add(Me.Label160)
        Me.Label161.Name = "Label161"
        pnlLayout.Controls.Add(Me.Label161)
        Me.ddGSHyperlinkBorderStyle.Name = "ddGSHyperlinkBorderStyle"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkBorderStyle)
        Me.ddGSHyperlinkTextTransformation.Name = "ddGSHyperlinkTextTransformation"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkTextTransformation)
        Me.ddGSHyperlinkTextAlign.Name = "ddGSHyperlinkTextAlign"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkTextAlign)
        Me.ddGSHyperlinkBorderWidth.Name = "ddGSHyperlinkBorderWidth"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkBorderWidth)
        Me.ddGSHyperlinkTextDecoration.Name = "ddGSHyperlinkTextDecoration"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkTextDecoration)
        Me.ddGSHyperlinkFontWeight.Name = "ddGSHyperlinkFontWeight"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkFontWeight)
        Me.ddGSHyperlinkFontVariant.Name = "ddGSHyperlinkFontVariant"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkFontVariant)
        Me.ddGSHyperlinkFontSize.Name = "ddGSHyperlinkFontSize"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkFontSize)
        Me.ddGSHyperlinkFontStyle.Name = "ddGSHyperlinkFontStyle"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkFontStyle)
        Me.ddGSHyperlinkFontFamily.Name = "ddGSHyperlinkFontFamily"
        pnlLayout.Controls.Add(Me.ddGSHyperlinkFontFamily)
        Me.TabControl5.Name = "TabControl5"
        pnlLayout.Controls.Add(Me.TabControl5)
        Me.txtHighLightBoxColor.Name = "txtHighLightBoxColor"
        pnlLayout.Controls.Add(Me.txtHighLightBoxColor)
        Me.Label162.Name = "Label162"
        pnlLayout.Controls.Add(Me.Label162)
        Me.Label163.Name = "Label163"
        pnlLayout.Controls.Add(Me.Label163)
        Me.txtIRReportCode.Name = "txtIRReportCode"
        pnlLayout.Controls.Add(Me.txtIRReportCode)
        Me.ddDirectoryFormat.Name = "ddDirectoryFormat"
        pnlLayout.Controls.Add(Me.ddDirectoryFormat)
        Me.TextBox40.Name = "TextBox40"
        pnlLayout.Controls.Add(Me.TextBox40)
        Me.Label183.Name = "Label183"
        pnlLayout.Controls.Add(Me.Label183)
        Me.txtMessageFontSize.Name = "txtMessageFontSize"
        pnlLayout.Controls.Add(Me.txtMessageFontSize)
        Me.txtDaysToShowNewMemIcon.Name = "txtDaysToShowNewMemIcon"
        pnlLayout.Controls.Add(Me.txtDaysToShowNewMemIcon)
        Me.Label186.Name = "Label186"
        pnlLayout.Controls.Add(Me.Label186)
        Me.txtNewIconURL.Name = "txtNewIconURL"
        pnlLayout.Controls.Add(Me.txtNewIconURL)
        Me.Label187.Name = "Label187"
        pnlLayout.Controls.Add(Me.Label187)
        Me.txtDaysAMemberIsNew.Name = "txtDaysAMemberIsNew"
        pnlLayout.Controls.Add(Me.txtDaysAMemberIsNew)
        Me.Label188.Name = "Label188"
        pnlLayout.Controls.Add(Me.Label188)
        Me.txtNewIconImageName.Name = "txtNewIconImageName"
        pnlLayout.Controls.Add(Me.txtNewIconImageName)
        Me.chkLaunchNewBrowserWindow.Name = "chkLaunchNewBrowserWindow"
        pnlLayout.Controls.Add(Me.chkLaunchNewBrowserWindow)
        Me.txtUnsubscribeEmail.Name = "txtUnsubscribeEmail"
        pnlLayout.Controls.Add(Me.txtUnsubscribeEmail)
        Me.Label189.Name = "Label189"
        pnlLayout.Controls.Add(Me.Label189)
        Me.Label190.Name = "Label190"
        pnlLayout.Controls.Add(Me.Label190)
        Me.TextBox36.Name = "TextBox36"
        pnlLayout.Controls.Add(Me.TextBox36)
        Me.CheckBox12.Name = "CheckBox12"
        pnlLayout.Controls.Add(Me.CheckBox12)
        Me.TextBox42.Name = "TextBox42"
        pnlLayout.Controls.Add(Me.TextBox42)
        Me.Label191.Name = "Label191"
        pnlLayout.Controls.Add(Me.Label191)
        Me.Label192.Name = "Label192"
        pnlLayout.Controls.Add(Me.Label192)
        Me.TextBox43.Name = "TextBox43"
        pnlLayout.Controls.Add(Me.TextBox43)
        Me.Label193.Name = "Label193"
        pnlLayout.Controls.Add(Me.Label193)
        Me.TextBox44.Name = "TextBox44"
        pnlLayout.Controls.Add(Me.TextBox44)
        Me.Label194.Name = "Label194"
        pnlLayout.Controls.Add(Me.Label194)
        Me.TextBox45.Name = "TextBox45"
        pnlLayout.Controls.Add(Me.TextBox45)
        Me.Label195.Name = "Label195"
        pnlLayout.Controls.Add(Me.Label195)
        Me.TextBox46.Name = "TextBox46"
        pnlLayout.Controls.Add(Me.TextBox46)
        Me.Label196.Name = "Label196"
        pnlLayout.Controls.Add(Me.Label196)
        Me.TextBox47.Name = "TextBox47"
        pnlLayout.Controls.Add(Me.TextBox47)
        Me.Label197.Name = "Label197"
        pnlLayout.Controls.Add(Me.Label197)
        Me.TextBox48.Name = "TextBox48"
        pnlLayout.Controls.Add(Me.TextBox48)
        Me.Label198.Name = "Label198"
        pnlLayout.Controls.Add(Me.Label198)
        Me.TextBox49.Name = "TextBox49"
        pnlLayout.Controls.Add(Me.TextBox49)
        Me.Label199.Name = "Label199"
        pnlLayout.Controls.Add(Me.Label199)
        Me.TextBox50.Name = "TextBox50"
        pnlLayout.Controls.Add(Me.TextBox50)
        Me.Label201.Name = "Label201"
        pnlLayout.Controls.Add(Me.Label201)
        Me.TextBox52.Name = "TextBox52"
        pnlLayout.Controls.Add(Me.TextBox52)
        Me.chkShowPhone1.Name = "chkShowPhone1"
        pnlLayout.Controls.Add(Me.chkShowPhone1)
        Me.Label200.Name = "Label200"
        pnlLayout.Controls.Add(Me.Label200)
        Me.txtMinReferrals.Name = "txtMinReferrals"
        pnlLayout.Controls.Add(Me.txtMinReferrals)
        Me.txtFrontDeskMessage.Name = "txtFrontDeskMessage"
        pnlLayout.Controls.Add(Me.txtFrontDeskMessage)
        Me.Label202.Name = "Label202"
        pnlLayout.Controls.Add(Me.Label202)
        Me.txtFrontDeskMemberMessage.Name = "txtFrontDeskMemberMessage"
        pnlLayout.Controls.Add(Me.txtFrontDeskMemberMessage)
        Me.Label203.Name = "Label203"
        pnlLayout.Controls.Add(Me.Label203)
        Me.CheckBox13.Name = "CheckBox13"
        pnlLayout.Controls.Add(Me.CheckBox13)
        Me.txtDefaultIRReportDays.Name = "txtDefaultIRReportDays"
        pnlLayout.Controls.Add(Me.txtDefaultIRReportDays)
        Me.Label185.Name = "Label185"
        pnlLayout.Controls.Add(Me.Label185)
        Me.chkHyperlinkMainContactEmail.Name = "chkHyperlinkMainContactEmail"
        pnlLayout.Controls.Add(Me.chkHyperlinkMainContactEmail)
        Me.chkMailTo.Name = "chkMailTo"
        pnlLayout.Controls.Add(Me.chkMailTo)
        Me.Label204.Name = "Label204"
        pnlLayout.Controls.Add(Me.Label204)
        Me.txtEmailImageName.Name = "txtEmailImageName"
        pnlLayout.Controls.Add(Me.txtEmailImageName)
        Me.chkIncludeDescrInSearch.Name = "chkIncludeDescrInSearch"
        pnlLayout.Controls.Add(Me.chkIncludeDescrInSearch)
        Me.CheckBox14.Name = "CheckBox14"
        pnlLayout.Controls.Add(Me.CheckBox14)
        Me.chkIncludeBusDescrIncategorySearch.Name = "chkIncludeBusDescrIncategorySearch"
        pnlLayout.Controls.Add(Me.chkIncludeBusDescrIncategorySearch)
        Me.chkCouponShowCategory.Name = "chkCouponShowCategory"
        pnlLayout.Controls.Add(Me.chkCouponShowCategory)
        Me.TabControl6.Name = "TabControl6"
        pnlLayout.Controls.Add(Me.TabControl6)
        Me.BorderWidthTextBox.Name = "BorderWidthTextBox"
        pnlLayout.Controls.Add(Me.BorderWidthTextBox)
        Me.HeightTextBox.Name = "HeightTextBox"
        pnlLayout.Controls.Add(Me.HeightTextBox)
        Me.IDTextBox.Name = "IDTextBox"
        pnlLayout.Controls.Add(Me.IDTextBox)
        Me.WidthTextBox.Name = "WidthTextBox"
        pnlLayout.Controls.Add(Me.WidthTextBox)
        Me.DissapearAfterTextBox.Name = "DissapearAfterTextBox"
        pnlLayout.Controls.Add(Me.DissapearAfterTextBox)
        Me.BottomSeperatorImageURLTextBox.Name = "BottomSeperatorImageURLTextBox"
        pnlLayout.Controls.Add(Me.BottomSeperatorImageURLTextBox)
        Me.TopSeperatorImageURLTextBox.Name = "TopSeperatorImageURLTextBox"
        pnlLayout.Controls.Add(Me.TopSeperatorImageURLTextBox)
        Me.txtWMBorderColor.Name = "txtWMBorderColor"
        pnlLayout.Controls.Add(Me.txtWMBorderColor)
        Me.FontBoldCheckBox.Name = "FontBoldCheckBox"
        pnlLayout.Controls.Add(Me.FontBoldCheckBox)
        Me.PopOutImageURLTextBox.Name = "PopOutImageURLTextBox"
        pnlLayout.Controls.Add(Me.PopOutImageURLTextBox)
        Me.EnableDefaultPopOutImageCheckBox.Name = "EnableDefaultPopOutImageCheckBox"
        pnlLayout.Controls.Add(Me.EnableDefaultPopOutImageCheckBox)
        Me.txtWMBackColor.Name = "txtWMBackColor"
        pnlLayout.Controls.Add(Me.txtWMBackColor)
        Me.TabPage20.Name = "TabPage20"
        Me.TabControl1.Controls.Add(Me.TabPage20)
        Me.TabPage21.Name = "TabPage21"
        Me.TabControl1.Controls.Add(Me.TabPage21)
        Me.TabPage22.Name = "TabPage22"
        Me.TabControl1.Controls.Add(Me.TabPage22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabControl1.Controls.Add(Me.TabPage23)
        Me.TabPage24.Name = "TabPage24"
        Me.TabControl1.Controls.Add(Me.TabPage24)
        Me.TabPage29.Name = "TabPage29"
        Me.TabControl1.Controls.Add(Me.TabPage29)
        Me.TabPage30.Name = "TabPage30"
        Me.TabControl1.Controls.Add(Me.TabPage30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage8.Name = "TabPage8"
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabPage10.Name = "TabPage10"
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabPage11.Name = "TabPage11"
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabPage12.Name = "TabPage12"
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabPage13.Name = "TabPage13"
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabPage14.Name = "TabPage14"
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabPage15.Name = "TabPage15"
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabPage16.Name = "TabPage16"
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage17.Name = "TabPage17"
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabPage18.Name = "TabPage18"
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabPage19.Name = "TabPage19"
        Me.TabControl1.Controls.Add(Me.TabPage19)
        Me.TabPage25.Name = "TabPage25"
        Me.TabControl1.Controls.Add(Me.TabPage25)
        Me.TabPage26.Name = "TabPage26"
        Me.TabControl1.Controls.Add(Me.TabPage26)
        Me.TabPage27.Name = "TabPage27"
        Me.TabControl1.Controls.Add(Me.TabPage27)
        Me.TabPage28.Name = "TabPage28"
        Me.TabControl1.Controls.Add(Me.TabPage28)
        '
        ' the boxes' bindings, which the saves' EndCurrentEdit (and the menu style's EndEdit) take back into the rows that
        ' the adapters update; a box's column is read from its name (boxes named only by number are not bound)
        '
        Me.WebSettingsBindingSource.DataSource = Me.DsWebSettings1
        Me.WebSettingsBindingSource.DataMember = "WebSettings"
        Me.WebMenuStyleBindingSource.DataSource = Me.DsWebMenuStyle
        Me.WebMenuStyleBindingSource.DataMember = "WebMenuStyle"
        Me.ddDirectoryFormat.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsWebSettings1, "WebSettings.DIR_Format", True))
        Me.txtHighLightBoxColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_HighlightBoxColor", True))
        Me.ddMessageFont.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_MessageFont", True))
        Me.txtIRReportCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_IRReportCode", True))
        Me.txtGenericAdBanner.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_GenericAdBanner", True))
        Me.txtBorderWidth.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_Border", True))
        Me.txtEmailFooter.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_EmailFooter", True))
        Me.txtMessageFontSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_MessagFontSize", True))
        Me.chkShowURL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowURL", True))
        Me.chkShowMessage.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowMessage", True))
        Me.chkShowEmail.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowEmail", True))
        Me.chkShowFax.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowFax", True))
        Me.chkShowAllReps.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowAllRep", True))
        Me.chkShowRepPersonalEmail.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowRepPersonalEmail", True))
        Me.chkShowMapLink.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowMapLink", True))
        Me.chkShowMemberSince.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowMemberSince", True))
        Me.txtDaysToShowNewMemIcon.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIRShowNewMemIconDays", True))
        Me.chkRotateMembers.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIR_RotateMembers", True))
        Me.chkShowPhone1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowPhone", True))
        Me.chkShowPhone2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowPhone2", True))
        Me.chkShowAllCategories.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowAllCategories", True))
        Me.chkShowMainContact.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIRShowMainRepOnly", True))
        Me.chkHyperlinkMainContactEmail.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIR_HyperlinkMainRepEmail", True))
        Me.txtDaysAMemberIsNew.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_NewForDays", True))
        Me.txtNewIconURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_NewIconURL", True))
        Me.txtNewIconImageName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_NewIconImageName", True))
        Me.chkLaunchNewBrowserWindow.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIR_MemberWebSiteTarget", True))
        Me.txtMinReferrals.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_MinReferralsForReport", True))
        Me.txtDefaultIRReportDays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_DefaultReferralReportDays", True))
        Me.txtEmailImageName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.DIR_EmailImage", True))
        Me.chkIncludeDescrInSearch.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIR_IncludeListingDescrInSearch", True))
        Me.chkIncludeBusDescrIncategorySearch.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.DIR_IncludeBusinessListingInCategoryKeywordSearch", True))
        Me.txtAdminEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_AdminEmail", True))
        Me.txtPay.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_PaymentNotifyEmail", True))
        Me.txtGoodMemberLogoURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_LogoURLGoodMembers", True))
        Me.txtBadMemberLogoURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_LogoURLBadMembers", True))
        Me.txtDaysToStoreLoginCookie.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_KeepLoginCookieDays", True))
        Me.chkEnableWhosWho.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.MO_EnableWhosWho", True))
        Me.chkEnableNews.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.MO_EnableNews", True))
        Me.chkAllowProfileUpdate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.MO_AllowProfileUpdate", True))
        Me.chkAllowCouponUpdate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.MO_AllowCouponUpdate", True))
        Me.chkAllowDuesPayOnline.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.MO_AllowDuesPayOnline", True))
        Me.txtWelcomeMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.MO_PortalMessage", True))
        Me.txtModuleName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.CPN_ModuleName", True))
        Me.txtCouponAdminEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.CPN_AdminEmail", True))
        Me.chkApprovalRequired.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.CPN_ApprovalRequired", True))
        Me.chkCouponShowCategory.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.CPNShowCategory", True))
        Me.chkAllowEventCategorySelect.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.COMCAL_AllowEventCategorySelect", True))
        Me.txtEcommAdminEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.ECOM_AdminEmail", True))
        Me.txtCCEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.ECOM_CCEmail", True))
        Me.chkAllowCanadainShipping.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AllowCanadaShipping", True))
        Me.chkAllowMBShipping.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AllowUSMBShipping", True))
        Me.chkAcceptVisa.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AcceptVisa", True))
        Me.chkAcceptMasterCard.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AcceptMastercard", True))
        Me.chkAllowAmex.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AcceptAmex", True))
        Me.chkAllowJapCC.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebSettings1, "WebSettings.ECOM_AcceptJapaneseCC", True))
        Me.txtTPNClientCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.ECOM_TPNClientCode", True))
        Me.txtUnsubscribeEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.EMAIL_UnsubscribeEmail", True))
        Me.txtFrontDeskMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.FD_EmailMessage", True))
        Me.txtFrontDeskMemberMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebSettings1, "WebSettings.FD_MemberEmailMessage", True))
        Me.chkOverrideCSS.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.OverrideCSS", True))
        Me.txtCSS.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.CSS", True))
        Me.txtGSHeaderForeColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_ForeColor", True))
        Me.txtGSHeaderBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_BackColor", True))
        Me.txtGSHeaderBorderColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_BorderColor", True))
        Me.ddGSHeaderBorderStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_BorderStyle", True))
        Me.ddGSHeaderTextAlign.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_TextAlign", True))
        Me.ddGSHeaderBorderWidth.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_BorderWidth", True))
        Me.ddGSHeaderTextDecoration.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_TextDecoration", True))
        Me.ddGSHeaderFontWeight.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_FontWeight", True))
        Me.ddGSHeaderFontVariant.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_FontVariant", True))
        Me.ddGSHeaderFontSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_FontSize", True))
        Me.ddGSHeaderFontStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_FontStyle", True))
        Me.ddGSHeaderFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_FontFamily", True))
        Me.ddGSHeaderTextFormation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHeader_TextTransformation", True))
        Me.ddGSHyperlinkBorderStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_BorderStyle", True))
        Me.ddGSHyperlinkTextAlign.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_TextAlign", True))
        Me.ddGSHyperlinkBorderWidth.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_BorderWidth", True))
        Me.ddGSHyperlinkTextDecoration.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_TextDecoration", True))
        Me.ddGSHyperlinkFontWeight.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_FontWeight", True))
        Me.ddGSHyperlinkFontVariant.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_FontVariant", True))
        Me.ddGSHyperlinkFontSize.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_FontSize", True))
        Me.ddGSHyperlinkFontStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_FontStyle", True))
        Me.ddGSHyperlinkFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_FontFamily", True))
        Me.ddGSHyperlinkTextTransformation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENHyperlink_TextTransformation", True))
        Me.ddGSBodyFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesGeneralStyle1, "WebPreferences.GENBody_FontFamily", True))
        Me.ddELSHeaderFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventListStyle1, "WebPreferences.EVTLISTHeader_FontFamily", True))
        Me.ddELSBodyFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventListStyle1, "WebPreferences.EVTLISTBody_FontFamily", True))
        Me.ddECSTitleFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALTitle_FontFamily", True))
        Me.ddECSDayHeaderFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALDayHeader_FontFamily", True))
        Me.ddECSDayFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALDay_FontFamily", True))
        Me.ddECSWeekendDayFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALWeekendDay_FontFamily", True))
        Me.ddECSOtherMonthDayFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALOtherMonthDay_FontFamily", True))
        Me.ddECSTodayFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALToday_FontFamily", True))
        Me.ddECSSelectedDayFontFamily.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsWebPreferencesEventCalendarStyle1, "WebPreferences.CALSelectedDay_FontFamily", True))
        Me.FontItalicCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "FontItalic", True))
        Me.HorizontalOffSetTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HorizontalOffSet", True))
        Me.VerticalOffSetTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "VerticalOffSet", True))
        Me.txtWMForeColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "ForeColor", True))
        Me.FontUnderlineCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "FontUnderline", True))
        Me.FontSizeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "FontSize", True))
        Me.txtWMMenuStyleBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleBackColor", True))
        Me.txtWMMenuStyleBorderColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleBorderColor", True))
        Me.MenuStyleBorderWidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleBorderWidth", True))
        Me.MenuStyleFontBoldCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "MenuStyleFontBold", True))
        Me.MenuStyleFontItalicCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "MenuStyleFontItalic", True))
        Me.MenuStyleFontUnderlineCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "MenuStyleFontUnderline", True))
        Me.MenuStyleFontSizeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleFontSize", True))
        Me.txtWBMenuStyleForeColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleForeColor", True))
        Me.MenuStyleHeightTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleHeight", True))
        Me.MenuStyleWidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleWidth", True))
        Me.txtWMHoverStyleBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleBackColor", True))
        Me.txtWMHoverStyleBorderColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleBorderColor", True))
        Me.HoverStyleBorderWidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleBorderWidth", True))
        Me.HoverStyleFontBoldCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "HoverStyleFontBold", True))
        Me.HoverStyleFontItalicCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "HoverStyleFontItalic", True))
        Me.HoverStyleFontUnderlineCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "HoverStyleFontUnderline", True))
        Me.HoverStyleFontSizeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleFontSize", True))
        Me.txtWMHoverStyleForeColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleForeColor", True))
        Me.HoverStyleHeightTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleHeight", True))
        Me.HoverStyleWidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleWidth", True))
        Me.ddMenuStyleFontName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleFontName", True))
        Me.ddHoverStyleFontName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleFontName", True))
        Me.ddBorderStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "BorderStyle", True))
        Me.ddMenuStyleBorderStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "MenuStyleBorderStyle", True))
        Me.ddHoverStyleBorderStyle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "HoverStyleBorderStyle", True))
        Me.BorderWidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "BorderWidth", True))
        Me.HeightTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "Height", True))
        Me.IDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "ID", True))
        Me.WidthTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "Width", True))
        Me.DissapearAfterTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "DissapearAfter", True))
        Me.BottomSeperatorImageURLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "BottomSeperatorImageURL", True))
        Me.TopSeperatorImageURLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "TopSeperatorImageURL", True))
        Me.txtWMBorderColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "BorderColor", True))
        Me.FontBoldCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "FontBold", True))
        Me.PopOutImageURLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "PopOutImageURL", True))
        Me.EnableDefaultPopOutImageCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.WebMenuStyleBindingSource, "EnableDefaultPopOutImage", True))
        Me.txtWMBackColor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "BackColor", True))
        Me.ddFontNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.WebMenuStyleBindingSource, "FontName", True))
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmWebPreferences"
    End Sub

End Class
