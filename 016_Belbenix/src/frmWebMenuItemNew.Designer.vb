<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebMenuItemNew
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebMenuItemNew))
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtParentMenuUrl = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNavigateURL = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtMetaDescription = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMetaKeywords = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNewASPXPageName = New System.Windows.Forms.TextBox()
        Me.txtPageTitle = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.grpWebControlSettings = New System.Windows.Forms.GroupBox()
        Me.lblWebContentType = New System.Windows.Forms.Label()
        Me.ddWebContentType = New System.Windows.Forms.ComboBox()
        Me.lblWebContent = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ddWebContent = New System.Windows.Forms.ComboBox()
        Me.dsWebContentRecords = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.chkShowParentMenuPeers = New System.Windows.Forms.CheckBox()
        Me.lblDefaultWebContentTitle = New System.Windows.Forms.Label()
        Me.rdoExistingContent = New System.Windows.Forms.RadioButton()
        Me.txtDefaultWebContentTitle = New System.Windows.Forms.TextBox()
        Me.chkShowParentMenu = New System.Windows.Forms.CheckBox()
        Me.lblDefaultWebContentHTMLText = New System.Windows.Forms.Label()
        Me.rdoNewContent = New System.Windows.Forms.RadioButton()
        Me.txtDefaultWebContentHTMLText = New System.Windows.Forms.TextBox()
        Me.chkShowChildMenuChildren = New System.Windows.Forms.CheckBox()
        Me.chkOpenWebContentrecordForEditing = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkShowChildMenu = New System.Windows.Forms.CheckBox()
        Me.chkShowBaseMenu = New System.Windows.Forms.CheckBox()
        Me.chkShowBaseMenuPeers = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAdKeyword = New System.Windows.Forms.TextBox()
        Me.txtTemplatePage = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSortIndex = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddParentMenu = New System.Windows.Forms.ComboBox()
        Me.dsParentMenus = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMenuText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdLookUpNavigateURL = New System.Windows.Forms.Button()
        Me.cmdLookUpPopOutImageURL = New System.Windows.Forms.Button()
        Me.txtPopOutImageURL = New System.Windows.Forms.TextBox()
        Me.cmdLookUpSeperatorImageURL = New System.Windows.Forms.Button()
        Me.txtSeperatorImageURL = New System.Windows.Forms.TextBox()
        Me.cmdLookUpImageURL = New System.Windows.Forms.Button()
        Me.txtImageURL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddContentType = New System.Windows.Forms.ComboBox()
        Me.dsContentType = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dsWebContentImages3 = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.dsWebContentImages2 = New System.Data.DataSet()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.dsWebContentImages1 = New System.Data.DataSet()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMenuID = New System.Windows.Forms.TextBox()
        Me.dsWebMenu = New System.Data.DataSet()
        Me.DataTable7 = New System.Data.DataTable()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoNewWindow = New System.Windows.Forms.RadioButton()
        Me.rdoSameWindow = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtTemplateHTML = New System.Windows.Forms.TextBox()
        Me.cmdgetTemplatePage = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtProposedHTML = New System.Windows.Forms.TextBox()
        Me.cmdGetProposedHTML = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dsContentType2 = New System.Data.DataSet()
        Me.DataTable8 = New System.Data.DataTable()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpWebControlSettings.SuspendLayout()
        CType(Me.dsWebContentRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsParentMenus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebContentImages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dsContentType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(12, 744)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 744)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtParentMenuUrl)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtNavigateURL)
        Me.GroupBox1.Controls.Add(Me.TabControl2)
        Me.GroupBox1.Controls.Add(Me.txtSortIndex)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ddParentMenu)
        Me.GroupBox1.Controls.Add(Me.chkHide)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtMenuText)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmdLookUpNavigateURL)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(743, 665)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Web Menu Item:"
        '
        'txtParentMenuUrl
        '
        Me.txtParentMenuUrl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParentMenuUrl.Location = New System.Drawing.Point(178, 84)
        Me.txtParentMenuUrl.Name = "txtParentMenuUrl"
        Me.txtParentMenuUrl.Size = New System.Drawing.Size(559, 22)
        Me.txtParentMenuUrl.TabIndex = 47
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 14)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Parent Menu URL:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Sort Index:"
        '
        'txtNavigateURL
        '
        Me.txtNavigateURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNavigateURL.Location = New System.Drawing.Point(178, 112)
        Me.txtNavigateURL.Name = "txtNavigateURL"
        Me.txtNavigateURL.Size = New System.Drawing.Size(525, 22)
        Me.txtNavigateURL.TabIndex = 2
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(6, 172)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(731, 490)
        Me.TabControl2.TabIndex = 46
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtMetaDescription)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.txtMetaKeywords)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.txtNewASPXPageName)
        Me.TabPage5.Controls.Add(Me.txtPageTitle)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(723, 463)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "New Page Settings"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtMetaDescription
        '
        Me.txtMetaDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaDescription.Location = New System.Drawing.Point(178, 126)
        Me.txtMetaDescription.Multiline = True
        Me.txtMetaDescription.Name = "txtMetaDescription"
        Me.txtMetaDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMetaDescription.Size = New System.Drawing.Size(526, 55)
        Me.txtMetaDescription.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 14)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Meta Description:"
        '
        'txtMetaKeywords
        '
        Me.txtMetaKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaKeywords.Location = New System.Drawing.Point(178, 65)
        Me.txtMetaKeywords.Multiline = True
        Me.txtMetaKeywords.Name = "txtMetaKeywords"
        Me.txtMetaKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMetaKeywords.Size = New System.Drawing.Size(526, 55)
        Me.txtMetaKeywords.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 14)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Meta Keywords:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 14)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "New ASPX Page Name:"
        '
        'txtNewASPXPageName
        '
        Me.txtNewASPXPageName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewASPXPageName.Location = New System.Drawing.Point(179, 9)
        Me.txtNewASPXPageName.Name = "txtNewASPXPageName"
        Me.txtNewASPXPageName.Size = New System.Drawing.Size(525, 22)
        Me.txtNewASPXPageName.TabIndex = 0
        '
        'txtPageTitle
        '
        Me.txtPageTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPageTitle.Location = New System.Drawing.Point(179, 37)
        Me.txtPageTitle.Name = "txtPageTitle"
        Me.txtPageTitle.Size = New System.Drawing.Size(525, 22)
        Me.txtPageTitle.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 14)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "New ASPX Page Title:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.grpWebControlSettings)
        Me.TabPage6.Controls.Add(Me.txtTemplatePage)
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(723, 463)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "New Page Web Control Settings"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'grpWebControlSettings
        '
        Me.grpWebControlSettings.Controls.Add(Me.lblWebContentType)
        Me.grpWebControlSettings.Controls.Add(Me.ddWebContentType)
        Me.grpWebControlSettings.Controls.Add(Me.lblWebContent)
        Me.grpWebControlSettings.Controls.Add(Me.Label15)
        Me.grpWebControlSettings.Controls.Add(Me.ddWebContent)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowParentMenuPeers)
        Me.grpWebControlSettings.Controls.Add(Me.lblDefaultWebContentTitle)
        Me.grpWebControlSettings.Controls.Add(Me.rdoExistingContent)
        Me.grpWebControlSettings.Controls.Add(Me.txtDefaultWebContentTitle)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowParentMenu)
        Me.grpWebControlSettings.Controls.Add(Me.lblDefaultWebContentHTMLText)
        Me.grpWebControlSettings.Controls.Add(Me.rdoNewContent)
        Me.grpWebControlSettings.Controls.Add(Me.txtDefaultWebContentHTMLText)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowChildMenuChildren)
        Me.grpWebControlSettings.Controls.Add(Me.chkOpenWebContentrecordForEditing)
        Me.grpWebControlSettings.Controls.Add(Me.Label10)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowChildMenu)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowBaseMenu)
        Me.grpWebControlSettings.Controls.Add(Me.chkShowBaseMenuPeers)
        Me.grpWebControlSettings.Controls.Add(Me.Label18)
        Me.grpWebControlSettings.Controls.Add(Me.txtAdKeyword)
        Me.grpWebControlSettings.Enabled = False
        Me.grpWebControlSettings.Location = New System.Drawing.Point(9, 37)
        Me.grpWebControlSettings.Name = "grpWebControlSettings"
        Me.grpWebControlSettings.Size = New System.Drawing.Size(705, 456)
        Me.grpWebControlSettings.TabIndex = 1
        Me.grpWebControlSettings.TabStop = False
        Me.grpWebControlSettings.Text = "Web Control Settings:"
        '
        'lblWebContentType
        '
        Me.lblWebContentType.AutoSize = True
        Me.lblWebContentType.Location = New System.Drawing.Point(176, 141)
        Me.lblWebContentType.Name = "lblWebContentType"
        Me.lblWebContentType.Size = New System.Drawing.Size(170, 14)
        Me.lblWebContentType.TabIndex = 0
        Me.lblWebContentType.Text = "Select Web Content Type:"
        '
        'ddWebContentType
        '
        Me.ddWebContentType.FormattingEnabled = True
        Me.ddWebContentType.Location = New System.Drawing.Point(176, 158)
        Me.ddWebContentType.Name = "ddWebContentType"
        Me.ddWebContentType.Size = New System.Drawing.Size(499, 22)
        Me.ddWebContentType.TabIndex = 1
        '
        'lblWebContent
        '
        Me.lblWebContent.AutoSize = True
        Me.lblWebContent.Location = New System.Drawing.Point(176, 183)
        Me.lblWebContent.Name = "lblWebContent"
        Me.lblWebContent.Size = New System.Drawing.Size(184, 14)
        Me.lblWebContent.TabIndex = 2
        Me.lblWebContent.Text = "Select Web Content Record:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 14)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Ad Keyword:"
        '
        'ddWebContent
        '
        Me.ddWebContent.DataSource = Me.dsWebContentRecords
        Me.ddWebContent.DisplayMember = "Table1.Title"
        Me.ddWebContent.FormattingEnabled = True
        Me.ddWebContent.Location = New System.Drawing.Point(176, 200)
        Me.ddWebContent.Name = "ddWebContent"
        Me.ddWebContent.Size = New System.Drawing.Size(499, 22)
        Me.ddWebContent.TabIndex = 3
        Me.ddWebContent.ValueMember = "Table1.ContentID"
        '
        'dsWebContentRecords
        '
        Me.dsWebContentRecords.DataSetName = "NewDataSet"
        Me.dsWebContentRecords.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "URL"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "Title"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ContentID"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'chkShowParentMenuPeers
        '
        Me.chkShowParentMenuPeers.AutoSize = True
        Me.chkShowParentMenuPeers.Location = New System.Drawing.Point(403, 93)
        Me.chkShowParentMenuPeers.Name = "chkShowParentMenuPeers"
        Me.chkShowParentMenuPeers.Size = New System.Drawing.Size(218, 18)
        Me.chkShowParentMenuPeers.TabIndex = 6
        Me.chkShowParentMenuPeers.Text = "Show Parent Menu Item Peers"
        Me.chkShowParentMenuPeers.UseVisualStyleBackColor = True
        '
        'lblDefaultWebContentTitle
        '
        Me.lblDefaultWebContentTitle.AutoSize = True
        Me.lblDefaultWebContentTitle.Location = New System.Drawing.Point(176, 225)
        Me.lblDefaultWebContentTitle.Name = "lblDefaultWebContentTitle"
        Me.lblDefaultWebContentTitle.Size = New System.Drawing.Size(120, 14)
        Me.lblDefaultWebContentTitle.TabIndex = 4
        Me.lblDefaultWebContentTitle.Text = "Web Content Title"
        Me.lblDefaultWebContentTitle.Visible = False
        '
        'rdoExistingContent
        '
        Me.rdoExistingContent.AutoSize = True
        Me.rdoExistingContent.Checked = True
        Me.rdoExistingContent.Location = New System.Drawing.Point(179, 119)
        Me.rdoExistingContent.Name = "rdoExistingContent"
        Me.rdoExistingContent.Size = New System.Drawing.Size(129, 18)
        Me.rdoExistingContent.TabIndex = 7
        Me.rdoExistingContent.TabStop = True
        Me.rdoExistingContent.Text = "Existing Content"
        Me.rdoExistingContent.UseVisualStyleBackColor = True
        '
        'txtDefaultWebContentTitle
        '
        Me.txtDefaultWebContentTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultWebContentTitle.Location = New System.Drawing.Point(176, 242)
        Me.txtDefaultWebContentTitle.MaxLength = 150
        Me.txtDefaultWebContentTitle.Name = "txtDefaultWebContentTitle"
        Me.txtDefaultWebContentTitle.Size = New System.Drawing.Size(499, 22)
        Me.txtDefaultWebContentTitle.TabIndex = 5
        Me.txtDefaultWebContentTitle.Visible = False
        '
        'chkShowParentMenu
        '
        Me.chkShowParentMenu.AutoSize = True
        Me.chkShowParentMenu.Location = New System.Drawing.Point(179, 93)
        Me.chkShowParentMenu.Name = "chkShowParentMenu"
        Me.chkShowParentMenu.Size = New System.Drawing.Size(185, 18)
        Me.chkShowParentMenu.TabIndex = 5
        Me.chkShowParentMenu.Text = "Show Parent Menu Items"
        Me.chkShowParentMenu.UseVisualStyleBackColor = True
        '
        'lblDefaultWebContentHTMLText
        '
        Me.lblDefaultWebContentHTMLText.AutoSize = True
        Me.lblDefaultWebContentHTMLText.Location = New System.Drawing.Point(176, 267)
        Me.lblDefaultWebContentHTMLText.Name = "lblDefaultWebContentHTMLText"
        Me.lblDefaultWebContentHTMLText.Size = New System.Drawing.Size(157, 14)
        Me.lblDefaultWebContentHTMLText.TabIndex = 6
        Me.lblDefaultWebContentHTMLText.Text = "Web Content HTML Text"
        Me.lblDefaultWebContentHTMLText.Visible = False
        '
        'rdoNewContent
        '
        Me.rdoNewContent.Location = New System.Drawing.Point(314, 120)
        Me.rdoNewContent.Name = "rdoNewContent"
        Me.rdoNewContent.Size = New System.Drawing.Size(152, 18)
        Me.rdoNewContent.TabIndex = 8
        Me.rdoNewContent.Text = "New Web Content"
        Me.rdoNewContent.UseVisualStyleBackColor = True
        '
        'txtDefaultWebContentHTMLText
        '
        Me.txtDefaultWebContentHTMLText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultWebContentHTMLText.Location = New System.Drawing.Point(176, 284)
        Me.txtDefaultWebContentHTMLText.MinimumSize = New System.Drawing.Size(482, 50)
        Me.txtDefaultWebContentHTMLText.Multiline = True
        Me.txtDefaultWebContentHTMLText.Name = "txtDefaultWebContentHTMLText"
        Me.txtDefaultWebContentHTMLText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefaultWebContentHTMLText.Size = New System.Drawing.Size(499, 100)
        Me.txtDefaultWebContentHTMLText.TabIndex = 7
        Me.txtDefaultWebContentHTMLText.Text = resources.GetString("txtDefaultWebContentHTMLText.Text")
        Me.txtDefaultWebContentHTMLText.Visible = False
        '
        'chkShowChildMenuChildren
        '
        Me.chkShowChildMenuChildren.AutoSize = True
        Me.chkShowChildMenuChildren.Location = New System.Drawing.Point(403, 69)
        Me.chkShowChildMenuChildren.Name = "chkShowChildMenuChildren"
        Me.chkShowChildMenuChildren.Size = New System.Drawing.Size(230, 18)
        Me.chkShowChildMenuChildren.TabIndex = 4
        Me.chkShowChildMenuChildren.Text = "Show Child Menu Children Items"
        Me.chkShowChildMenuChildren.UseVisualStyleBackColor = True
        '
        'chkOpenWebContentrecordForEditing
        '
        Me.chkOpenWebContentrecordForEditing.AutoSize = True
        Me.chkOpenWebContentrecordForEditing.Location = New System.Drawing.Point(176, 390)
        Me.chkOpenWebContentrecordForEditing.Name = "chkOpenWebContentrecordForEditing"
        Me.chkOpenWebContentrecordForEditing.Size = New System.Drawing.Size(334, 18)
        Me.chkOpenWebContentrecordForEditing.TabIndex = 8
        Me.chkOpenWebContentrecordForEditing.Text = "Open Web Content Record For Editing After Save"
        Me.chkOpenWebContentrecordForEditing.UseVisualStyleBackColor = True
        Me.chkOpenWebContentrecordForEditing.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 14)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Primary Web Content:"
        '
        'chkShowChildMenu
        '
        Me.chkShowChildMenu.AutoSize = True
        Me.chkShowChildMenu.Checked = True
        Me.chkShowChildMenu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowChildMenu.Location = New System.Drawing.Point(179, 69)
        Me.chkShowChildMenu.Name = "chkShowChildMenu"
        Me.chkShowChildMenu.Size = New System.Drawing.Size(174, 18)
        Me.chkShowChildMenu.TabIndex = 3
        Me.chkShowChildMenu.Text = "Show Child Menu Items"
        Me.chkShowChildMenu.UseVisualStyleBackColor = True
        '
        'chkShowBaseMenu
        '
        Me.chkShowBaseMenu.AutoSize = True
        Me.chkShowBaseMenu.Location = New System.Drawing.Point(179, 45)
        Me.chkShowBaseMenu.Name = "chkShowBaseMenu"
        Me.chkShowBaseMenu.Size = New System.Drawing.Size(167, 18)
        Me.chkShowBaseMenu.TabIndex = 1
        Me.chkShowBaseMenu.Text = "Show Base Menu Item"
        Me.chkShowBaseMenu.UseVisualStyleBackColor = True
        '
        'chkShowBaseMenuPeers
        '
        Me.chkShowBaseMenuPeers.AutoSize = True
        Me.chkShowBaseMenuPeers.Location = New System.Drawing.Point(403, 45)
        Me.chkShowBaseMenuPeers.Name = "chkShowBaseMenuPeers"
        Me.chkShowBaseMenuPeers.Size = New System.Drawing.Size(207, 18)
        Me.chkShowBaseMenuPeers.TabIndex = 2
        Me.chkShowBaseMenuPeers.Text = "Show Base Menu Item Peers"
        Me.chkShowBaseMenuPeers.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(131, 14)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Link Bar Properties:"
        '
        'txtAdKeyword
        '
        Me.txtAdKeyword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdKeyword.Location = New System.Drawing.Point(179, 17)
        Me.txtAdKeyword.Name = "txtAdKeyword"
        Me.txtAdKeyword.Size = New System.Drawing.Size(513, 22)
        Me.txtAdKeyword.TabIndex = 0
        '
        'txtTemplatePage
        '
        Me.txtTemplatePage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplatePage.Location = New System.Drawing.Point(188, 9)
        Me.txtTemplatePage.Name = "txtTemplatePage"
        Me.txtTemplatePage.Size = New System.Drawing.Size(510, 22)
        Me.txtTemplatePage.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 14)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "HTML Template Page:"
        '
        'txtSortIndex
        '
        Me.txtSortIndex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSortIndex.Location = New System.Drawing.Point(178, 140)
        Me.txtSortIndex.Name = "txtSortIndex"
        Me.txtSortIndex.Size = New System.Drawing.Size(55, 22)
        Me.txtSortIndex.TabIndex = 3
        Me.txtSortIndex.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 14)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Navigate URL:"
        '
        'ddParentMenu
        '
        Me.ddParentMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddParentMenu.DataSource = Me.dsParentMenus
        Me.ddParentMenu.DisplayMember = "Table1.MenuText"
        Me.ddParentMenu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddParentMenu.FormattingEnabled = True
        Me.ddParentMenu.Location = New System.Drawing.Point(178, 52)
        Me.ddParentMenu.Name = "ddParentMenu"
        Me.ddParentMenu.Size = New System.Drawing.Size(559, 22)
        Me.ddParentMenu.TabIndex = 1
        Me.ddParentMenu.ValueMember = "Table1.MenuID"
        '
        'dsParentMenus
        '
        Me.dsParentMenus.DataSetName = "NewDataSet"
        Me.dsParentMenus.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn29})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "MenuText"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "MenuID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "NavigateUrl"
        '
        'chkHide
        '
        Me.chkHide.AutoSize = True
        Me.chkHide.Location = New System.Drawing.Point(242, 144)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(125, 18)
        Me.chkHide.TabIndex = 4
        Me.chkHide.Text = "Hide Menu Item"
        Me.chkHide.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Parent Menu Item:"
        '
        'txtMenuText
        '
        Me.txtMenuText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMenuText.Location = New System.Drawing.Point(178, 24)
        Me.txtMenuText.Name = "txtMenuText"
        Me.txtMenuText.Size = New System.Drawing.Size(559, 22)
        Me.txtMenuText.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Menu Text:"
        '
        'cmdLookUpNavigateURL
        '
        Me.cmdLookUpNavigateURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpNavigateURL.Location = New System.Drawing.Point(709, 111)
        Me.cmdLookUpNavigateURL.Name = "cmdLookUpNavigateURL"
        Me.cmdLookUpNavigateURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpNavigateURL.TabIndex = 3
        Me.cmdLookUpNavigateURL.Text = "..."
        Me.cmdLookUpNavigateURL.UseVisualStyleBackColor = True
        '
        'cmdLookUpPopOutImageURL
        '
        Me.cmdLookUpPopOutImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpPopOutImageURL.Location = New System.Drawing.Point(619, 95)
        Me.cmdLookUpPopOutImageURL.Name = "cmdLookUpPopOutImageURL"
        Me.cmdLookUpPopOutImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpPopOutImageURL.TabIndex = 5
        Me.cmdLookUpPopOutImageURL.Text = "..."
        Me.cmdLookUpPopOutImageURL.UseVisualStyleBackColor = True
        '
        'txtPopOutImageURL
        '
        Me.txtPopOutImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPopOutImageURL.Location = New System.Drawing.Point(173, 96)
        Me.txtPopOutImageURL.Name = "txtPopOutImageURL"
        Me.txtPopOutImageURL.Size = New System.Drawing.Size(440, 22)
        Me.txtPopOutImageURL.TabIndex = 4
        '
        'cmdLookUpSeperatorImageURL
        '
        Me.cmdLookUpSeperatorImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpSeperatorImageURL.Location = New System.Drawing.Point(619, 67)
        Me.cmdLookUpSeperatorImageURL.Name = "cmdLookUpSeperatorImageURL"
        Me.cmdLookUpSeperatorImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpSeperatorImageURL.TabIndex = 3
        Me.cmdLookUpSeperatorImageURL.Text = "..."
        Me.cmdLookUpSeperatorImageURL.UseVisualStyleBackColor = True
        '
        'txtSeperatorImageURL
        '
        Me.txtSeperatorImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSeperatorImageURL.Location = New System.Drawing.Point(173, 68)
        Me.txtSeperatorImageURL.Name = "txtSeperatorImageURL"
        Me.txtSeperatorImageURL.Size = New System.Drawing.Size(440, 22)
        Me.txtSeperatorImageURL.TabIndex = 2
        '
        'cmdLookUpImageURL
        '
        Me.cmdLookUpImageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookUpImageURL.Location = New System.Drawing.Point(619, 39)
        Me.cmdLookUpImageURL.Name = "cmdLookUpImageURL"
        Me.cmdLookUpImageURL.Size = New System.Drawing.Size(28, 23)
        Me.cmdLookUpImageURL.TabIndex = 1
        Me.cmdLookUpImageURL.Text = "..."
        Me.cmdLookUpImageURL.UseVisualStyleBackColor = True
        '
        'txtImageURL
        '
        Me.txtImageURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImageURL.Location = New System.Drawing.Point(173, 40)
        Me.txtImageURL.Name = "txtImageURL"
        Me.txtImageURL.Size = New System.Drawing.Size(440, 22)
        Me.txtImageURL.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 14)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Pop-Out Image URL:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Seperator Image URL:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Image URL:"
        '
        'ddContentType
        '
        Me.ddContentType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddContentType.DataSource = Me.dsContentType
        Me.ddContentType.DisplayMember = "Table1.ContentType"
        Me.ddContentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContentType.FormattingEnabled = True
        Me.ddContentType.Location = New System.Drawing.Point(22, 138)
        Me.ddContentType.Name = "ddContentType"
        Me.ddContentType.Size = New System.Drawing.Size(591, 22)
        Me.ddContentType.TabIndex = 6
        Me.ddContentType.ValueMember = "Table1.ContentTypeID"
        '
        'dsContentType
        '
        Me.dsContentType.DataSetName = "NewDataSet"
        Me.dsContentType.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn6, Me.DataColumn7})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "ContentType"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ContentTypeID"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(391, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Auto create sub-menu items from the following content type:"
        '
        'dsWebContentImages3
        '
        Me.dsWebContentImages3.DataSetName = "NewDataSet"
        Me.dsWebContentImages3.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "URL"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Title"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ContentID"
        Me.DataColumn5.DataType = GetType(Integer)
        '
        'dsWebContentImages2
        '
        Me.dsWebContentImages2.DataSetName = "NewDataSet"
        Me.dsWebContentImages2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable6})
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn14, Me.DataColumn15, Me.DataColumn16})
        Me.DataTable6.TableName = "Table1"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "URL"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Title"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "ContentID"
        Me.DataColumn16.DataType = GetType(Integer)
        '
        'dsWebContentImages1
        '
        Me.dsWebContentImages1.DataSetName = "NewDataSet"
        Me.dsWebContentImages1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable5})
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12, Me.DataColumn13})
        Me.DataTable5.TableName = "Table1"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "URL"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Title"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "ContentID"
        Me.DataColumn13.DataType = GetType(Integer)
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(111, 14)
        Me.lblHeader.TabIndex = 2
        Me.lblHeader.Text = "Web Menu Item"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(598, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Menu ID:"
        '
        'txtMenuID
        '
        Me.txtMenuID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMenuID.Location = New System.Drawing.Point(668, 6)
        Me.txtMenuID.Name = "txtMenuID"
        Me.txtMenuID.ReadOnly = True
        Me.txtMenuID.Size = New System.Drawing.Size(100, 22)
        Me.txtMenuID.TabIndex = 5
        '
        'dsWebMenu
        '
        Me.dsWebMenu.DataSetName = "NewDataSet"
        Me.dsWebMenu.Tables.AddRange(New System.Data.DataTable() {Me.DataTable7})
        '
        'DataTable7
        '
        Me.DataTable7.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn17, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26})
        Me.DataTable7.TableName = "Table1"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "MenuID"
        Me.DataColumn18.DataType = GetType(Integer)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "ParentMenuID"
        Me.DataColumn19.DataType = GetType(Integer)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "MenuText"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "ImageURL"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "NavigateURL"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "PopOutImageURL"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "SeperatorImageURL"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "Hide"
        Me.DataColumn24.DataType = GetType(Boolean)
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "AutoCreateSubMenusFromContentTypeID"
        Me.DataColumn25.DataType = GetType(Integer)
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "SortIndex"
        Me.DataColumn26.DataType = GetType(Integer)
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(763, 704)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(755, 677)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.cmdLookUpPopOutImageURL)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ddContentType)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtSeperatorImageURL)
        Me.TabPage2.Controls.Add(Me.txtPopOutImageURL)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cmdLookUpImageURL)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtImageURL)
        Me.TabPage2.Controls.Add(Me.cmdLookUpSeperatorImageURL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(755, 677)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Advanced"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdoNewWindow)
        Me.Panel1.Controls.Add(Me.rdoSameWindow)
        Me.Panel1.Location = New System.Drawing.Point(173, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 22)
        Me.Panel1.TabIndex = 29
        '
        'rdoNewWindow
        '
        Me.rdoNewWindow.AutoSize = True
        Me.rdoNewWindow.Location = New System.Drawing.Point(164, 2)
        Me.rdoNewWindow.Name = "rdoNewWindow"
        Me.rdoNewWindow.Size = New System.Drawing.Size(108, 18)
        Me.rdoNewWindow.TabIndex = 1
        Me.rdoNewWindow.TabStop = True
        Me.rdoNewWindow.Text = "New Window"
        Me.rdoNewWindow.UseVisualStyleBackColor = True
        '
        'rdoSameWindow
        '
        Me.rdoSameWindow.AutoSize = True
        Me.rdoSameWindow.Location = New System.Drawing.Point(0, 2)
        Me.rdoSameWindow.Name = "rdoSameWindow"
        Me.rdoSameWindow.Size = New System.Drawing.Size(115, 18)
        Me.rdoSameWindow.TabIndex = 0
        Me.rdoSameWindow.TabStop = True
        Me.rdoSameWindow.Text = "Same Window"
        Me.rdoSameWindow.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(19, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(140, 14)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Navigate URL Target:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtTemplateHTML)
        Me.TabPage3.Controls.Add(Me.cmdgetTemplatePage)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(755, 677)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Template Page HTML"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtTemplateHTML
        '
        Me.txtTemplateHTML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplateHTML.Location = New System.Drawing.Point(6, 36)
        Me.txtTemplateHTML.Multiline = True
        Me.txtTemplateHTML.Name = "txtTemplateHTML"
        Me.txtTemplateHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTemplateHTML.Size = New System.Drawing.Size(746, 624)
        Me.txtTemplateHTML.TabIndex = 0
        '
        'cmdgetTemplatePage
        '
        Me.cmdgetTemplatePage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdgetTemplatePage.Location = New System.Drawing.Point(606, 7)
        Me.cmdgetTemplatePage.Name = "cmdgetTemplatePage"
        Me.cmdgetTemplatePage.Size = New System.Drawing.Size(146, 23)
        Me.cmdgetTemplatePage.TabIndex = 3
        Me.cmdgetTemplatePage.Text = "Get Template HTML"
        Me.cmdgetTemplatePage.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 14)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Template Page HTML:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtProposedHTML)
        Me.TabPage4.Controls.Add(Me.cmdGetProposedHTML)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(755, 677)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Proposed Page HTML"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtProposedHTML
        '
        Me.txtProposedHTML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProposedHTML.Location = New System.Drawing.Point(6, 35)
        Me.txtProposedHTML.Multiline = True
        Me.txtProposedHTML.Name = "txtProposedHTML"
        Me.txtProposedHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProposedHTML.Size = New System.Drawing.Size(746, 624)
        Me.txtProposedHTML.TabIndex = 4
        '
        'cmdGetProposedHTML
        '
        Me.cmdGetProposedHTML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGetProposedHTML.Location = New System.Drawing.Point(606, 6)
        Me.cmdGetProposedHTML.Name = "cmdGetProposedHTML"
        Me.cmdGetProposedHTML.Size = New System.Drawing.Size(146, 23)
        Me.cmdGetProposedHTML.TabIndex = 6
        Me.cmdGetProposedHTML.Text = "Get Proposed HTML"
        Me.cmdGetProposedHTML.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(145, 14)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Proposed Page HTML:"
        '
        'dsContentType2
        '
        Me.dsContentType2.DataSetName = "NewDataSet"
        Me.dsContentType2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable8})
        '
        'DataTable8
        '
        Me.DataTable8.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn27, Me.DataColumn28})
        Me.DataTable8.TableName = "Table1"
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "ContentType"
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "ContentTypeID"
        Me.DataColumn28.DataType = GetType(Integer)
        '
        'frmWebMenuItemNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 773)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtMenuID)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebMenuItemNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Menu Item From Template Page"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grpWebControlSettings.ResumeLayout(False)
        Me.grpWebControlSettings.PerformLayout()
        CType(Me.dsWebContentRecords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsParentMenus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsContentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebContentImages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.dsContentType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddParentMenu As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMenuText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMenuID As System.Windows.Forms.TextBox
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents txtSortIndex As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddContentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dsParentMenus As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages3 As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents dsContentType As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents dsWebContentRecords As System.Data.DataSet
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages1 As System.Data.DataSet
    Friend WithEvents DataTable5 As System.Data.DataTable
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents dsWebContentImages2 As System.Data.DataSet
    Friend WithEvents DataTable6 As System.Data.DataTable
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents dsWebMenu As System.Data.DataSet
    Friend WithEvents DataTable7 As System.Data.DataTable
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents cmdLookUpNavigateURL As System.Windows.Forms.Button
    Friend WithEvents txtNavigateURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpPopOutImageURL As System.Windows.Forms.Button
    Friend WithEvents txtPopOutImageURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpSeperatorImageURL As System.Windows.Forms.Button
    Friend WithEvents txtSeperatorImageURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdLookUpImageURL As System.Windows.Forms.Button
    Friend WithEvents txtImageURL As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtTemplatePage As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMetaDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMetaKeywords As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNewASPXPageName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtTemplateHTML As System.Windows.Forms.TextBox
    Friend WithEvents txtAdKeyword As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdgetTemplatePage As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPageTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dsContentType2 As System.Data.DataSet
    Friend WithEvents DataTable8 As System.Data.DataTable
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtProposedHTML As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetProposedHTML As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents chkShowParentMenuPeers As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowParentMenu As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowChildMenuChildren As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowChildMenu As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowBaseMenuPeers As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkShowBaseMenu As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdoNewContent As System.Windows.Forms.RadioButton
    Friend WithEvents lblWebContentType As System.Windows.Forms.Label
    Friend WithEvents ddWebContentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblWebContent As System.Windows.Forms.Label
    Friend WithEvents ddWebContent As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultWebContentTitle As System.Windows.Forms.Label
    Friend WithEvents txtDefaultWebContentTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultWebContentHTMLText As System.Windows.Forms.Label
    Friend WithEvents txtDefaultWebContentHTMLText As System.Windows.Forms.TextBox
    Friend WithEvents chkOpenWebContentrecordForEditing As System.Windows.Forms.CheckBox
    Friend WithEvents rdoExistingContent As System.Windows.Forms.RadioButton
    Friend WithEvents grpWebControlSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoNewWindow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSameWindow As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtParentMenuUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DataColumn29 As System.Data.DataColumn


End Class
