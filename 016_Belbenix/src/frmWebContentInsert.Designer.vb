<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebContentInsert
    Inherits Belbenix.WC_WindowsForm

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
        Dim ContentTitleLabel As System.Windows.Forms.Label
        Dim ContentDescrLabel As System.Windows.Forms.Label
        Dim ContentFormatLabel As System.Windows.Forms.Label
        Dim ContentTypeLabel As System.Windows.Forms.Label
        Dim ProfileIDLabel As System.Windows.Forms.Label
        Dim DateExpiresLabel As System.Windows.Forms.Label
        Dim ApprovedByLabel As System.Windows.Forms.Label
        Dim ApprovedDateLabel As System.Windows.Forms.Label
        Dim MenuTextLabel As System.Windows.Forms.Label
        Dim PageTitleLabel As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim FileTypeLabel As System.Windows.Forms.Label
        Dim MetaDescriptionLabel As System.Windows.Forms.Label
        Dim MetaKeywordsLabel As System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteContentDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.ddApprovedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.ddReferralType = New System.Windows.Forms.ComboBox()
        Me.ddContentType = New System.Windows.Forms.ComboBox()
        Me.DsWebContentType1 = New Belbenix.dsWebContentType()
        Me.txtPageTitle = New System.Windows.Forms.TextBox()
        Me.ddContentFormat = New System.Windows.Forms.ComboBox()
        Me.txtContentTitle = New System.Windows.Forms.TextBox()
        Me.txtMenuText = New System.Windows.Forms.TextBox()
        Me.txtContentDescr = New System.Windows.Forms.TextBox()
        Me.chkRestrictForAffiliations = New System.Windows.Forms.CheckBox()
        Me.chkRestrictForMembersOnly = New System.Windows.Forms.CheckBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.dteApprovedDate = New System.Windows.Forms.DateTimePicker()
        Me.chkExpires = New System.Windows.Forms.CheckBox()
        Me.dteDateExpires = New System.Windows.Forms.DateTimePicker()
        Me.chkApproved = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpHTML = New System.Windows.Forms.GroupBox()
        Me.lnkHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpFile = New System.Windows.Forms.GroupBox()
        Me.txtFileType = New System.Windows.Forms.TextBox()
        Me.cmdFileLookUp = New System.Windows.Forms.Button()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtMetaDescr = New System.Windows.Forms.TextBox()
        Me.txtMetaKeywords = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daWebContentType = New System.Data.SqlClient.SqlDataAdapter()
        Me.txtProfileLookUpReturnTextBox = New System.Windows.Forms.TextBox()
        ContentTitleLabel = New System.Windows.Forms.Label()
        ContentDescrLabel = New System.Windows.Forms.Label()
        ContentFormatLabel = New System.Windows.Forms.Label()
        ContentTypeLabel = New System.Windows.Forms.Label()
        Me.ReferralTypeLabel = New System.Windows.Forms.Label()
        ProfileIDLabel = New System.Windows.Forms.Label()
        DateExpiresLabel = New System.Windows.Forms.Label()
        ApprovedByLabel = New System.Windows.Forms.Label()
        ApprovedDateLabel = New System.Windows.Forms.Label()
        MenuTextLabel = New System.Windows.Forms.Label()
        PageTitleLabel = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        FileTypeLabel = New System.Windows.Forms.Label()
        MetaDescriptionLabel = New System.Windows.Forms.Label()
        MetaKeywordsLabel = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsWebContentType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.grpHTML.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpFile.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContentTitleLabel
        '
        ContentTitleLabel.AutoSize = True
        ContentTitleLabel.Location = New System.Drawing.Point(7, 12)
        ContentTitleLabel.Name = "ContentTitleLabel"
        ContentTitleLabel.Size = New System.Drawing.Size(93, 14)
        ContentTitleLabel.TabIndex = 4
        ContentTitleLabel.Text = "Content Title:"
        '
        'ContentDescrLabel
        '
        ContentDescrLabel.AutoSize = True
        ContentDescrLabel.Location = New System.Drawing.Point(3, 181)
        ContentDescrLabel.Name = "ContentDescrLabel"
        ContentDescrLabel.Size = New System.Drawing.Size(137, 14)
        ContentDescrLabel.TabIndex = 6
        ContentDescrLabel.Text = "Content Description:"
        '
        'ContentFormatLabel
        '
        ContentFormatLabel.AutoSize = True
        ContentFormatLabel.Location = New System.Drawing.Point(3, 54)
        ContentFormatLabel.Name = "ContentFormatLabel"
        ContentFormatLabel.Size = New System.Drawing.Size(111, 14)
        ContentFormatLabel.TabIndex = 8
        ContentFormatLabel.Text = "Content Format:"
        '
        'ContentTypeLabel
        '
        ContentTypeLabel.AutoSize = True
        ContentTypeLabel.Location = New System.Drawing.Point(206, 54)
        ContentTypeLabel.Name = "ContentTypeLabel"
        ContentTypeLabel.Size = New System.Drawing.Size(97, 14)
        ContentTypeLabel.TabIndex = 12
        ContentTypeLabel.Text = "Content Type:"
        '
        'ReferralTypeLabel
        '
        Me.ReferralTypeLabel.AutoSize = True
        Me.ReferralTypeLabel.Location = New System.Drawing.Point(471, 54)
        Me.ReferralTypeLabel.Name = "ReferralTypeLabel"
        Me.ReferralTypeLabel.Size = New System.Drawing.Size(90, 14)
        Me.ReferralTypeLabel.TabIndex = 16
        Me.ReferralTypeLabel.Text = "Referral Type"
        '
        'ProfileIDLabel
        '
        ProfileIDLabel.AutoSize = True
        ProfileIDLabel.Location = New System.Drawing.Point(6, 102)
        ProfileIDLabel.Name = "ProfileIDLabel"
        ProfileIDLabel.Size = New System.Drawing.Size(69, 14)
        ProfileIDLabel.TabIndex = 18
        ProfileIDLabel.Text = "Profile ID:"
        '
        'DateExpiresLabel
        '
        DateExpiresLabel.AutoSize = True
        DateExpiresLabel.Location = New System.Drawing.Point(346, 153)
        DateExpiresLabel.Name = "DateExpiresLabel"
        DateExpiresLabel.Size = New System.Drawing.Size(92, 14)
        DateExpiresLabel.TabIndex = 22
        DateExpiresLabel.Text = "Date Expires:"
        '
        'ApprovedByLabel
        '
        ApprovedByLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ApprovedByLabel.AutoSize = True
        ApprovedByLabel.Location = New System.Drawing.Point(187, 245)
        ApprovedByLabel.Name = "ApprovedByLabel"
        ApprovedByLabel.Size = New System.Drawing.Size(91, 14)
        ApprovedByLabel.TabIndex = 26
        ApprovedByLabel.Text = "Approved By:"
        ApprovedByLabel.Visible = False
        '
        'ApprovedDateLabel
        '
        ApprovedDateLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ApprovedDateLabel.AutoSize = True
        ApprovedDateLabel.Location = New System.Drawing.Point(410, 245)
        ApprovedDateLabel.Name = "ApprovedDateLabel"
        ApprovedDateLabel.Size = New System.Drawing.Size(106, 14)
        ApprovedDateLabel.TabIndex = 28
        ApprovedDateLabel.Text = "Approved Date:"
        ApprovedDateLabel.Visible = False
        '
        'MenuTextLabel
        '
        MenuTextLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        MenuTextLabel.AutoSize = True
        MenuTextLabel.Location = New System.Drawing.Point(7, 289)
        MenuTextLabel.Name = "MenuTextLabel"
        MenuTextLabel.Size = New System.Drawing.Size(77, 14)
        MenuTextLabel.TabIndex = 34
        MenuTextLabel.Text = "Menu Text:"
        '
        'PageTitleLabel
        '
        PageTitleLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        PageTitleLabel.AutoSize = True
        PageTitleLabel.Location = New System.Drawing.Point(10, 245)
        PageTitleLabel.Name = "PageTitleLabel"
        PageTitleLabel.Size = New System.Drawing.Size(74, 14)
        PageTitleLabel.TabIndex = 40
        PageTitleLabel.Text = "Page Title:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(6, 18)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(66, 14)
        Label2.TabIndex = 45
        Label2.Text = "File Path:"
        '
        'FileTypeLabel
        '
        FileTypeLabel.AutoSize = True
        FileTypeLabel.Location = New System.Drawing.Point(6, 63)
        FileTypeLabel.Name = "FileTypeLabel"
        FileTypeLabel.Size = New System.Drawing.Size(67, 14)
        FileTypeLabel.TabIndex = 44
        FileTypeLabel.Text = "File Type:"
        '
        'MetaDescriptionLabel
        '
        MetaDescriptionLabel.AutoSize = True
        MetaDescriptionLabel.Location = New System.Drawing.Point(7, 170)
        MetaDescriptionLabel.Name = "MetaDescriptionLabel"
        MetaDescriptionLabel.Size = New System.Drawing.Size(117, 14)
        MetaDescriptionLabel.TabIndex = 42
        MetaDescriptionLabel.Text = "Meta Description:"
        '
        'MetaKeywordsLabel
        '
        MetaKeywordsLabel.AutoSize = True
        MetaKeywordsLabel.Location = New System.Drawing.Point(3, 10)
        MetaKeywordsLabel.Name = "MetaKeywordsLabel"
        MetaKeywordsLabel.Size = New System.Drawing.Size(109, 14)
        MetaKeywordsLabel.TabIndex = 40
        MetaKeywordsLabel.Text = "Meta Keywords:"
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
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(713, 367)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.dteContentDate)
        Me.TabPage1.Controls.Add(Me.cmdProfileLookUp)
        Me.TabPage1.Controls.Add(Me.lblProfileName)
        Me.TabPage1.Controls.Add(Me.ddApprovedBy)
        Me.TabPage1.Controls.Add(Me.ddReferralType)
        Me.TabPage1.Controls.Add(ContentTitleLabel)
        Me.TabPage1.Controls.Add(Me.ddContentType)
        Me.TabPage1.Controls.Add(Me.txtPageTitle)
        Me.TabPage1.Controls.Add(Me.ddContentFormat)
        Me.TabPage1.Controls.Add(PageTitleLabel)
        Me.TabPage1.Controls.Add(Me.txtContentTitle)
        Me.TabPage1.Controls.Add(ContentDescrLabel)
        Me.TabPage1.Controls.Add(Me.txtMenuText)
        Me.TabPage1.Controls.Add(Me.txtContentDescr)
        Me.TabPage1.Controls.Add(MenuTextLabel)
        Me.TabPage1.Controls.Add(ContentFormatLabel)
        Me.TabPage1.Controls.Add(Me.chkRestrictForAffiliations)
        Me.TabPage1.Controls.Add(ContentTypeLabel)
        Me.TabPage1.Controls.Add(Me.ReferralTypeLabel)
        Me.TabPage1.Controls.Add(Me.chkRestrictForMembersOnly)
        Me.TabPage1.Controls.Add(ProfileIDLabel)
        Me.TabPage1.Controls.Add(Me.txtProfileID)
        Me.TabPage1.Controls.Add(Me.dteApprovedDate)
        Me.TabPage1.Controls.Add(ApprovedDateLabel)
        Me.TabPage1.Controls.Add(Me.chkExpires)
        Me.TabPage1.Controls.Add(DateExpiresLabel)
        Me.TabPage1.Controls.Add(ApprovedByLabel)
        Me.TabPage1.Controls.Add(Me.dteDateExpires)
        Me.TabPage1.Controls.Add(Me.chkApproved)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Size = New System.Drawing.Size(705, 340)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 14)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Content Date:"
        '
        'dteContentDate
        '
        Me.dteContentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteContentDate.Location = New System.Drawing.Point(107, 149)
        Me.dteContentDate.Name = "dteContentDate"
        Me.dteContentDate.Size = New System.Drawing.Size(126, 22)
        Me.dteContentDate.TabIndex = 48
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(105, 118)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(30, 23)
        Me.cmdProfileLookUp.TabIndex = 5
        Me.cmdProfileLookUp.Text = "..."
        Me.cmdProfileLookUp.UseVisualStyleBackColor = True
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Location = New System.Drawing.Point(141, 122)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(40, 14)
        Me.lblProfileName.TabIndex = 47
        Me.lblProfileName.Text = "None"
        '
        'ddApprovedBy
        '
        Me.ddApprovedBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ddApprovedBy.DataSource = Me.DsUserPickList1
        Me.ddApprovedBy.DisplayMember = "Users.UserName"
        Me.ddApprovedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddApprovedBy.FormattingEnabled = True
        Me.ddApprovedBy.Location = New System.Drawing.Point(278, 242)
        Me.ddApprovedBy.Name = "ddApprovedBy"
        Me.ddApprovedBy.Size = New System.Drawing.Size(126, 22)
        Me.ddApprovedBy.TabIndex = 9
        Me.ddApprovedBy.ValueMember = "Users.UserNum"
        Me.ddApprovedBy.Visible = False
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddReferralType
        '
        Me.ddReferralType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddReferralType.FormattingEnabled = True
        Me.ddReferralType.Location = New System.Drawing.Point(474, 71)
        Me.ddReferralType.Name = "ddReferralType"
        Me.ddReferralType.Size = New System.Drawing.Size(226, 22)
        Me.ddReferralType.TabIndex = 3
        '
        'ddContentType
        '
        Me.ddContentType.DataSource = Me.DsWebContentType1
        Me.ddContentType.DisplayMember = "WebContentType.ContentType"
        Me.ddContentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContentType.FormattingEnabled = True
        Me.ddContentType.Location = New System.Drawing.Point(209, 71)
        Me.ddContentType.Name = "ddContentType"
        Me.ddContentType.Size = New System.Drawing.Size(207, 22)
        Me.ddContentType.TabIndex = 2
        Me.ddContentType.ValueMember = "WebContentType.ContentTypeID"
        '
        'DsWebContentType1
        '
        Me.DsWebContentType1.DataSetName = "dsWebContentType"
        Me.DsWebContentType1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtPageTitle
        '
        Me.txtPageTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPageTitle.Location = New System.Drawing.Point(9, 264)
        Me.txtPageTitle.MaxLength = 254
        Me.txtPageTitle.Name = "txtPageTitle"
        Me.txtPageTitle.Size = New System.Drawing.Size(689, 22)
        Me.txtPageTitle.TabIndex = 12
        '
        'ddContentFormat
        '
        Me.ddContentFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContentFormat.Items.AddRange(New Object() {"HTML", "Report", "Document", "Media", "RSS", "Image", "Export"})
        Me.ddContentFormat.Location = New System.Drawing.Point(6, 71)
        Me.ddContentFormat.MaxDropDownItems = 15
        Me.ddContentFormat.Name = "ddContentFormat"
        Me.ddContentFormat.Size = New System.Drawing.Size(168, 22)
        Me.ddContentFormat.TabIndex = 1
        '
        'txtContentTitle
        '
        Me.txtContentTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContentTitle.Location = New System.Drawing.Point(7, 29)
        Me.txtContentTitle.MaxLength = 150
        Me.txtContentTitle.Name = "txtContentTitle"
        Me.txtContentTitle.Size = New System.Drawing.Size(691, 22)
        Me.txtContentTitle.TabIndex = 0
        '
        'txtMenuText
        '
        Me.txtMenuText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMenuText.Location = New System.Drawing.Point(10, 306)
        Me.txtMenuText.MaxLength = 254
        Me.txtMenuText.Name = "txtMenuText"
        Me.txtMenuText.Size = New System.Drawing.Size(688, 22)
        Me.txtMenuText.TabIndex = 13
        '
        'txtContentDescr
        '
        Me.txtContentDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContentDescr.Location = New System.Drawing.Point(7, 204)
        Me.txtContentDescr.MaxLength = 500
        Me.txtContentDescr.Multiline = True
        Me.txtContentDescr.Name = "txtContentDescr"
        Me.txtContentDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContentDescr.Size = New System.Drawing.Size(691, 38)
        Me.txtContentDescr.TabIndex = 11
        '
        'chkRestrictForAffiliations
        '
        Me.chkRestrictForAffiliations.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRestrictForAffiliations.Location = New System.Drawing.Point(444, 174)
        Me.chkRestrictForAffiliations.Name = "chkRestrictForAffiliations"
        Me.chkRestrictForAffiliations.Size = New System.Drawing.Size(171, 24)
        Me.chkRestrictForAffiliations.TabIndex = 33
        Me.chkRestrictForAffiliations.Text = "Restrict For Affiliations:"
        Me.chkRestrictForAffiliations.Visible = False
        '
        'chkRestrictForMembersOnly
        '
        Me.chkRestrictForMembersOnly.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRestrictForMembersOnly.Location = New System.Drawing.Point(236, 174)
        Me.chkRestrictForMembersOnly.Name = "chkRestrictForMembersOnly"
        Me.chkRestrictForMembersOnly.Size = New System.Drawing.Size(202, 24)
        Me.chkRestrictForMembersOnly.TabIndex = 31
        Me.chkRestrictForMembersOnly.Text = "Restrict For Members Only:"
        Me.chkRestrictForMembersOnly.Visible = False
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(6, 119)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(93, 22)
        Me.txtProfileID.TabIndex = 4
        Me.txtProfileID.Text = "0"
        '
        'dteApprovedDate
        '
        Me.dteApprovedDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dteApprovedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteApprovedDate.Location = New System.Drawing.Point(522, 241)
        Me.dteApprovedDate.Name = "dteApprovedDate"
        Me.dteApprovedDate.Size = New System.Drawing.Size(126, 22)
        Me.dteApprovedDate.TabIndex = 10
        Me.dteApprovedDate.Visible = False
        '
        'chkExpires
        '
        Me.chkExpires.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExpires.Location = New System.Drawing.Point(249, 149)
        Me.chkExpires.Name = "chkExpires"
        Me.chkExpires.Size = New System.Drawing.Size(91, 24)
        Me.chkExpires.TabIndex = 6
        Me.chkExpires.Text = "Expires:"
        '
        'dteDateExpires
        '
        Me.dteDateExpires.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateExpires.Location = New System.Drawing.Point(444, 149)
        Me.dteDateExpires.Name = "dteDateExpires"
        Me.dteDateExpires.Size = New System.Drawing.Size(126, 22)
        Me.dteDateExpires.TabIndex = 7
        '
        'chkApproved
        '
        Me.chkApproved.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkApproved.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApproved.Location = New System.Drawing.Point(90, 241)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(91, 24)
        Me.chkApproved.TabIndex = 8
        Me.chkApproved.Text = "Approved:"
        Me.chkApproved.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpHTML)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Size = New System.Drawing.Size(705, 340)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "HTML Content"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpHTML
        '
        Me.grpHTML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHTML.Controls.Add(Me.lnkHTMLEditor)
        Me.grpHTML.Controls.Add(Me.Label4)
        Me.grpHTML.Controls.Add(Me.txtHTML)
        Me.grpHTML.Location = New System.Drawing.Point(7, 6)
        Me.grpHTML.Name = "grpHTML"
        Me.grpHTML.Size = New System.Drawing.Size(690, 328)
        Me.grpHTML.TabIndex = 18
        Me.grpHTML.TabStop = False
        Me.grpHTML.Text = "HTML Content:"
        '
        'lnkHTMLEditor
        '
        Me.lnkHTMLEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHTMLEditor.AutoSize = True
        Me.lnkHTMLEditor.Location = New System.Drawing.Point(603, 18)
        Me.lnkHTMLEditor.Name = "lnkHTMLEditor"
        Me.lnkHTMLEditor.Size = New System.Drawing.Size(81, 14)
        Me.lnkHTMLEditor.TabIndex = 20
        Me.lnkHTMLEditor.TabStop = True
        Me.lnkHTMLEditor.Text = "HTML Editor"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "HTML Content:"
        '
        'txtHTML
        '
        Me.txtHTML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHTML.Location = New System.Drawing.Point(6, 35)
        Me.txtHTML.MaxLength = 2147483647
        Me.txtHTML.Multiline = True
        Me.txtHTML.Name = "txtHTML"
        Me.txtHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTML.Size = New System.Drawing.Size(678, 287)
        Me.txtHTML.TabIndex = 17
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpFile)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(705, 340)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "File Content"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpFile
        '
        Me.grpFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFile.Controls.Add(Label2)
        Me.grpFile.Controls.Add(Me.txtFileType)
        Me.grpFile.Controls.Add(FileTypeLabel)
        Me.grpFile.Controls.Add(Me.cmdFileLookUp)
        Me.grpFile.Controls.Add(Me.txtFilePath)
        Me.grpFile.Location = New System.Drawing.Point(8, 18)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(689, 119)
        Me.grpFile.TabIndex = 50
        Me.grpFile.TabStop = False
        Me.grpFile.Text = "File Content:"
        '
        'txtFileType
        '
        Me.txtFileType.Location = New System.Drawing.Point(6, 81)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.ReadOnly = True
        Me.txtFileType.Size = New System.Drawing.Size(100, 22)
        Me.txtFileType.TabIndex = 1
        '
        'cmdFileLookUp
        '
        Me.cmdFileLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFileLookUp.Location = New System.Drawing.Point(650, 34)
        Me.cmdFileLookUp.Name = "cmdFileLookUp"
        Me.cmdFileLookUp.Size = New System.Drawing.Size(33, 23)
        Me.cmdFileLookUp.TabIndex = 48
        Me.cmdFileLookUp.Text = "..."
        Me.cmdFileLookUp.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.Location = New System.Drawing.Point(6, 35)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(638, 22)
        Me.txtFilePath.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtMetaDescr)
        Me.TabPage4.Controls.Add(MetaDescriptionLabel)
        Me.TabPage4.Controls.Add(Me.txtMetaKeywords)
        Me.TabPage4.Controls.Add(MetaKeywordsLabel)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(705, 340)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Meta Information"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtMetaDescr
        '
        Me.txtMetaDescr.AcceptsReturn = True
        Me.txtMetaDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaDescr.Location = New System.Drawing.Point(6, 187)
        Me.txtMetaDescr.MaxLength = 2000
        Me.txtMetaDescr.Multiline = True
        Me.txtMetaDescr.Name = "txtMetaDescr"
        Me.txtMetaDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMetaDescr.Size = New System.Drawing.Size(731, 239)
        Me.txtMetaDescr.TabIndex = 1
        '
        'txtMetaKeywords
        '
        Me.txtMetaKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMetaKeywords.Location = New System.Drawing.Point(6, 27)
        Me.txtMetaKeywords.MaxLength = 2000
        Me.txtMetaKeywords.Multiline = True
        Me.txtMetaKeywords.Name = "txtMetaKeywords"
        Me.txtMetaKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMetaKeywords.Size = New System.Drawing.Size(731, 131)
        Me.txtMetaKeywords.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "New Web Content:"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(4, 400)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(85, 400)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DereferenceLinks = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select * from WebContentType"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=sqlserver.example;Initial Catalog=webdb;User ID=sa"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daWebContentType
        '
        Me.daWebContentType.SelectCommand = Me.SqlSelectCommand1
        Me.daWebContentType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebContentType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ContentTypeID", "ContentTypeID"), New System.Data.Common.DataColumnMapping("ContentType", "ContentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr")})})
        '
        'txtProfileLookUpReturnTextBox
        '
        Me.txtProfileLookUpReturnTextBox.AcceptsReturn = True
        Me.txtProfileLookUpReturnTextBox.Location = New System.Drawing.Point(282, 1)
        Me.txtProfileLookUpReturnTextBox.Name = "txtProfileLookUpReturnTextBox"
        Me.txtProfileLookUpReturnTextBox.Size = New System.Drawing.Size(25, 22)
        Me.txtProfileLookUpReturnTextBox.TabIndex = 20
        Me.txtProfileLookUpReturnTextBox.Text = "0"
        Me.txtProfileLookUpReturnTextBox.Visible = False
        '
        'frmWebContentInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 429)
        Me.Controls.Add(Me.txtProfileLookUpReturnTextBox)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebContentInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Web Content"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsWebContentType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.grpHTML.ResumeLayout(False)
        Me.grpHTML.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtContentTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtContentDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents chkExpires As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents dteApprovedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRestrictForMembersOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkRestrictForAffiliations As System.Windows.Forms.CheckBox
    Friend WithEvents txtMenuText As System.Windows.Forms.TextBox
    Friend WithEvents txtPageTitle As System.Windows.Forms.TextBox
    Friend WithEvents ddContentFormat As System.Windows.Forms.ComboBox
    Friend WithEvents ddContentType As System.Windows.Forms.ComboBox
    Friend WithEvents ddReferralType As System.Windows.Forms.ComboBox
    Friend WithEvents ReferralTypeLabel As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents ddApprovedBy As System.Windows.Forms.ComboBox
    Public WithEvents txtHTML As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtMetaDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtMetaKeywords As System.Windows.Forms.TextBox
    Friend WithEvents cmdFileLookUp As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFileType As System.Windows.Forms.TextBox
    Friend WithEvents grpHTML As System.Windows.Forms.GroupBox
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents DsWebContentType1 As Belbenix.dsWebContentType
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents daWebContentType As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileLookUpReturnTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteContentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkHTMLEditor As System.Windows.Forms.LinkLabel
End Class
