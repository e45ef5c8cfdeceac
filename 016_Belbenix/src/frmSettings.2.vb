Partial Public Class frmSettings
    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'cbInformzSyncRelatedProfiles
        '
        Me.cbInformzSyncRelatedProfiles.Location = New System.Drawing.Point(22, 237)
        Me.cbInformzSyncRelatedProfiles.MaximumSize = New System.Drawing.Size(394, 0)
        Me.cbInformzSyncRelatedProfiles.Name = "cbInformzSyncRelatedProfiles"
        Me.cbInformzSyncRelatedProfiles.Size = New System.Drawing.Size(394, 35)
        Me.cbInformzSyncRelatedProfiles.TabIndex = 13
        Me.cbInformzSyncRelatedProfiles.Text = "Sync all Related Profiles set to Receive Communication of Member profiles"
        Me.cbInformzSyncRelatedProfiles.UseVisualStyleBackColor = True
        '
        'tpMailChimp
        '
        Me.tpMailChimp.AutoScroll = True
        Me.tpMailChimp.Controls.Add(Me.GroupBox17)
        Me.tpMailChimp.Location = New System.Drawing.Point(4, 23)
        Me.tpMailChimp.Name = "tpMailChimp"
        Me.tpMailChimp.Size = New System.Drawing.Size(827, 457)
        Me.tpMailChimp.TabIndex = 3
        Me.tpMailChimp.Text = "MailChimp"
        Me.tpMailChimp.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.AutoSize = True
        Me.GroupBox17.Controls.Add(Me.Panel2)
        Me.GroupBox17.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(525, 530)
        Me.GroupBox17.TabIndex = 4
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "MailChimp Settings - BETA"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.Label83)
        Me.Panel2.Controls.Add(Me.txtMailChimpAutoSyncNotifyEmail)
        Me.Panel2.Controls.Add(Me.chkMailChimpNightlySync)
        Me.Panel2.Controls.Add(Me.chkMailChimpSyncMainContacts)
        Me.Panel2.Controls.Add(Me.Label79)
        Me.Panel2.Controls.Add(Me.Label80)
        Me.Panel2.Controls.Add(Me.ddMailChimpContactType)
        Me.Panel2.Controls.Add(Me.txtMailChimpUsername)
        Me.Panel2.Controls.Add(Me.Label81)
        Me.Panel2.Controls.Add(Me.Label82)
        Me.Panel2.Controls.Add(Me.btnAddMailChimpAffCode)
        Me.Panel2.Controls.Add(Me.txtMailChimpAPIKey)
        Me.Panel2.Controls.Add(Me.lstMailChimpAffCodes)
        Me.Panel2.Controls.Add(Me.Label84)
        Me.Panel2.Controls.Add(Me.ddMailChimpAffCodes)
        Me.Panel2.Controls.Add(Me.chkMailChimpSyncRelComProfiles)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(519, 509)
        Me.Panel2.TabIndex = 13
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(19, 463)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(344, 14)
        Me.Label83.TabIndex = 18
        Me.Label83.Text = "Email address to notify when auto-sync is completed:"
        '
        'txtMailChimpAutoSyncNotifyEmail
        '
        Me.txtMailChimpAutoSyncNotifyEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.MailChimp_AutoSyncNotifyEmail", True))
        Me.txtMailChimpAutoSyncNotifyEmail.Location = New System.Drawing.Point(22, 484)
        Me.txtMailChimpAutoSyncNotifyEmail.Name = "txtMailChimpAutoSyncNotifyEmail"
        Me.txtMailChimpAutoSyncNotifyEmail.Size = New System.Drawing.Size(393, 22)
        Me.txtMailChimpAutoSyncNotifyEmail.TabIndex = 19
        '
        'chkMailChimpNightlySync
        '
        Me.chkMailChimpNightlySync.AutoSize = True
        Me.chkMailChimpNightlySync.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.MailChimp_AutoSyncEnabled", True))
        Me.chkMailChimpNightlySync.Location = New System.Drawing.Point(21, 433)
        Me.chkMailChimpNightlySync.Name = "chkMailChimpNightlySync"
        Me.chkMailChimpNightlySync.Size = New System.Drawing.Size(495, 18)
        Me.chkMailChimpNightlySync.TabIndex = 17
        Me.chkMailChimpNightlySync.Text = "Automatically sync all profiles/contacts based on these settings each night"
        Me.chkMailChimpNightlySync.UseVisualStyleBackColor = True
        '
        'chkMailChimpSyncMainContacts
        '
        Me.chkMailChimpSyncMainContacts.AutoSize = True
        Me.chkMailChimpSyncMainContacts.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.MailChimp_SyncMainContacts", True))
        Me.chkMailChimpSyncMainContacts.Location = New System.Drawing.Point(21, 160)
        Me.chkMailChimpSyncMainContacts.Name = "chkMailChimpSyncMainContacts"
        Me.chkMailChimpSyncMainContacts.Size = New System.Drawing.Size(286, 18)
        Me.chkMailChimpSyncMainContacts.TabIndex = 12
        Me.chkMailChimpSyncMainContacts.Text = "Sync all Main Contacts of Member profiles"
        Me.chkMailChimpSyncMainContacts.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(18, 109)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(317, 14)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "Create contacts using the following contact type:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(19, 4)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(71, 14)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "Username"
        '
        'ddMailChimpContactType
        '
        Me.ddMailChimpContactType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.DsSettings1, "Settings.MailChimp_ContactType", True))
        Me.ddMailChimpContactType.FormattingEnabled = True
        Me.ddMailChimpContactType.Location = New System.Drawing.Point(21, 130)
        Me.ddMailChimpContactType.Name = "ddMailChimpContactType"
        Me.ddMailChimpContactType.Size = New System.Drawing.Size(394, 22)
        Me.ddMailChimpContactType.TabIndex = 11
        '
        'txtMailChimpUsername
        '
        Me.txtMailChimpUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.MailChimp_Username", True))
        Me.txtMailChimpUsername.Location = New System.Drawing.Point(22, 25)
        Me.txtMailChimpUsername.Name = "txtMailChimpUsername"
        Me.txtMailChimpUsername.Size = New System.Drawing.Size(186, 22)
        Me.txtMailChimpUsername.TabIndex = 1
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(18, 409)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(158, 14)
        Me.Label81.TabIndex = 10
        Me.Label81.Text = "(Double click to remove)"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(19, 54)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(55, 14)
        Me.Label82.TabIndex = 2
        Me.Label82.Text = "API Key"
        '
        'btnAddMailChimpAffCode
        '
        Me.btnAddMailChimpAffCode.AutoSize = True
        Me.btnAddMailChimpAffCode.Location = New System.Drawing.Point(341, 240)
        Me.btnAddMailChimpAffCode.Name = "btnAddMailChimpAffCode"
        Me.btnAddMailChimpAffCode.Size = New System.Drawing.Size(75, 28)
        Me.btnAddMailChimpAffCode.TabIndex = 15
        Me.btnAddMailChimpAffCode.Text = "Add"
        Me.btnAddMailChimpAffCode.UseVisualStyleBackColor = True
        '
        'txtMailChimpAPIKey
        '
        Me.txtMailChimpAPIKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.MailChimp_APIKey", True))
        Me.txtMailChimpAPIKey.Location = New System.Drawing.Point(22, 75)
        Me.txtMailChimpAPIKey.Name = "txtMailChimpAPIKey"
        Me.txtMailChimpAPIKey.Size = New System.Drawing.Size(186, 22)
        Me.txtMailChimpAPIKey.TabIndex = 3
        '
        'lstMailChimpAffCodes
        '
        Me.lstMailChimpAffCodes.FormattingEnabled = True
        Me.lstMailChimpAffCodes.ItemHeight = 14
        Me.lstMailChimpAffCodes.Location = New System.Drawing.Point(22, 276)
        Me.lstMailChimpAffCodes.Name = "lstMailChimpAffCodes"
        Me.lstMailChimpAffCodes.Size = New System.Drawing.Size(394, 130)
        Me.lstMailChimpAffCodes.TabIndex = 16
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(19, 223)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(269, 14)
        Me.Label84.TabIndex = 7
        Me.Label84.Text = "Create lists from the following affiliations:"
        '
        'ddMailChimpAffCodes
        '
        Me.ddMailChimpAffCodes.FormattingEnabled = True
        Me.ddMailChimpAffCodes.Location = New System.Drawing.Point(22, 244)
        Me.ddMailChimpAffCodes.Name = "ddMailChimpAffCodes"
        Me.ddMailChimpAffCodes.Size = New System.Drawing.Size(313, 22)
        Me.ddMailChimpAffCodes.TabIndex = 14
        '
        'chkMailChimpSyncRelComProfiles
        '
        Me.chkMailChimpSyncRelComProfiles.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkMailChimpSyncRelComProfiles.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.MailChimp_SyncRelatedComProfiles", True))
        Me.chkMailChimpSyncRelComProfiles.Location = New System.Drawing.Point(21, 184)
        Me.chkMailChimpSyncRelComProfiles.MaximumSize = New System.Drawing.Size(394, 0)
        Me.chkMailChimpSyncRelComProfiles.Name = "chkMailChimpSyncRelComProfiles"
        Me.chkMailChimpSyncRelComProfiles.Size = New System.Drawing.Size(394, 35)
        Me.chkMailChimpSyncRelComProfiles.TabIndex = 13
        Me.chkMailChimpSyncRelComProfiles.Text = "Sync all Related Profiles set to Receive Communication of Member profiles"
        Me.chkMailChimpSyncRelComProfiles.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label39)
        Me.TabPage11.Controls.Add(Me.cmdDeleteHTMLTemplate)
        Me.TabPage11.Controls.Add(Me.cmdSaveHTMLTemplate)
        Me.TabPage11.Controls.Add(Me.cmdNewHTMLTemplate)
        Me.TabPage11.Controls.Add(Me.txtHTMLTemplateID)
        Me.TabPage11.Controls.Add(Me.Label38)
        Me.TabPage11.Controls.Add(Me.Label37)
        Me.TabPage11.Controls.Add(Me.Label36)
        Me.TabPage11.Controls.Add(Me.Label35)
        Me.TabPage11.Controls.Add(Me.ddHTMLTemplateUser)
        Me.TabPage11.Controls.Add(Me.ddHTMLTemplates)
        Me.TabPage11.Controls.Add(Me.txtHTMLTemplateHTML)
        Me.TabPage11.Controls.Add(Me.txtHTMLTemplateTitle)
        Me.TabPage11.Location = New System.Drawing.Point(4, 40)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(835, 505)
        Me.TabPage11.TabIndex = 11
        Me.TabPage11.Text = "HTML Templates"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(725, 6)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(21, 14)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "ID"
        Me.Label39.Visible = False
        '
        'cmdDeleteHTMLTemplate
        '
        Me.cmdDeleteHTMLTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteHTMLTemplate.Location = New System.Drawing.Point(336, 448)
        Me.cmdDeleteHTMLTemplate.Name = "cmdDeleteHTMLTemplate"
        Me.cmdDeleteHTMLTemplate.Size = New System.Drawing.Size(159, 23)
        Me.cmdDeleteHTMLTemplate.TabIndex = 6
        Me.cmdDeleteHTMLTemplate.Text = "Delete HTML Template"
        Me.cmdDeleteHTMLTemplate.UseVisualStyleBackColor = True
        '
        'cmdSaveHTMLTemplate
        '
        Me.cmdSaveHTMLTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveHTMLTemplate.Location = New System.Drawing.Point(171, 448)
        Me.cmdSaveHTMLTemplate.Name = "cmdSaveHTMLTemplate"
        Me.cmdSaveHTMLTemplate.Size = New System.Drawing.Size(159, 23)
        Me.cmdSaveHTMLTemplate.TabIndex = 5
        Me.cmdSaveHTMLTemplate.Text = "Save HTML Template"
        Me.cmdSaveHTMLTemplate.UseVisualStyleBackColor = True
        '
        'cmdNewHTMLTemplate
        '
        Me.cmdNewHTMLTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNewHTMLTemplate.Location = New System.Drawing.Point(6, 448)
        Me.cmdNewHTMLTemplate.Name = "cmdNewHTMLTemplate"
        Me.cmdNewHTMLTemplate.Size = New System.Drawing.Size(159, 23)
        Me.cmdNewHTMLTemplate.TabIndex = 4
        Me.cmdNewHTMLTemplate.Text = "New HTML Template"
        Me.cmdNewHTMLTemplate.UseVisualStyleBackColor = True
        '
        'txtHTMLTemplateID
        '
        Me.txtHTMLTemplateID.Location = New System.Drawing.Point(691, 23)
        Me.txtHTMLTemplateID.Name = "txtHTMLTemplateID"
        Me.txtHTMLTemplateID.ReadOnly = True
        Me.txtHTMLTemplateID.Size = New System.Drawing.Size(55, 22)
        Me.txtHTMLTemplateID.TabIndex = 9
        Me.txtHTMLTemplateID.Text = "0"
        Me.txtHTMLTemplateID.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 6)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(168, 14)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Select an HTML Template:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 103)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 14)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "HTML"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(540, 61)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 14)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "User"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 61)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 14)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Title"
        '
        'ddHTMLTemplateUser
        '
        Me.ddHTMLTemplateUser.DataSource = Me.DsUsers1
        Me.ddHTMLTemplateUser.DisplayMember = "Users.UserName"
        Me.ddHTMLTemplateUser.FormattingEnabled = True
        Me.ddHTMLTemplateUser.Location = New System.Drawing.Point(543, 78)
        Me.ddHTMLTemplateUser.Name = "ddHTMLTemplateUser"
        Me.ddHTMLTemplateUser.Size = New System.Drawing.Size(203, 22)
        Me.ddHTMLTemplateUser.TabIndex = 2
        Me.ddHTMLTemplateUser.ValueMember = "Users.UserNum"
        '
        'DsUsers1
        '
        Me.DsUsers1.DataSetName = "dsUsers"
        Me.DsUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddHTMLTemplates
        '
        Me.ddHTMLTemplates.BackColor = System.Drawing.SystemColors.Control
        Me.ddHTMLTemplates.DataSource = Me.dsHTMLTemplates
        Me.ddHTMLTemplates.DisplayMember = "Table1.Title"
        Me.ddHTMLTemplates.FormattingEnabled = True
        Me.ddHTMLTemplates.Location = New System.Drawing.Point(12, 23)
        Me.ddHTMLTemplates.Name = "ddHTMLTemplates"
        Me.ddHTMLTemplates.Size = New System.Drawing.Size(525, 22)
        Me.ddHTMLTemplates.TabIndex = 0
        Me.ddHTMLTemplates.ValueMember = "Table1.ID"
        '
        'dsHTMLTemplates
        '
        Me.dsHTMLTemplates.DataSetName = "NewDataSet"
        Me.dsHTMLTemplates.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ID"
        Me.DataColumn7.DataType = GetType(Integer)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Title"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "HTML"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "Usernum"
        Me.DataColumn10.DataType = GetType(Integer)
        '
        'txtHTMLTemplateHTML
        '
        Me.txtHTMLTemplateHTML.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHTMLTemplateHTML.Location = New System.Drawing.Point(12, 120)
        Me.txtHTMLTemplateHTML.MaxLength = 0
        Me.txtHTMLTemplateHTML.Multiline = True
        Me.txtHTMLTemplateHTML.Name = "txtHTMLTemplateHTML"
        Me.txtHTMLTemplateHTML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHTMLTemplateHTML.Size = New System.Drawing.Size(804, 313)
        Me.txtHTMLTemplateHTML.TabIndex = 3
        '
        'txtHTMLTemplateTitle
        '
        Me.txtHTMLTemplateTitle.Location = New System.Drawing.Point(12, 78)
        Me.txtHTMLTemplateTitle.Name = "txtHTMLTemplateTitle"
        Me.txtHTMLTemplateTitle.Size = New System.Drawing.Size(525, 22)
        Me.txtHTMLTemplateTitle.TabIndex = 1
        '
        'tpSocialNetwork
        '
        Me.tpSocialNetwork.Controls.Add(Me.Label41)
        Me.tpSocialNetwork.Controls.Add(Me.ddAffinity_ContentTypeID)
        Me.tpSocialNetwork.Controls.Add(Me.Label40)
        Me.tpSocialNetwork.Controls.Add(Me.ddAffinity_AffCodeTypeID)
        Me.tpSocialNetwork.Location = New System.Drawing.Point(4, 40)
        Me.tpSocialNetwork.Name = "tpSocialNetwork"
        Me.tpSocialNetwork.Size = New System.Drawing.Size(835, 505)
        Me.tpSocialNetwork.TabIndex = 12
        Me.tpSocialNetwork.Text = "Community (Social Network)"
        Me.tpSocialNetwork.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 51)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(272, 14)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Community (Social Netowrk) Content Type"
        Me.Label41.Visible = False
        '
        'ddAffinity_ContentTypeID
        '
        Me.ddAffinity_ContentTypeID.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.AFFINITY_ContentTypeID", True))
        Me.ddAffinity_ContentTypeID.DataSource = Me.dsContentTypes
        Me.ddAffinity_ContentTypeID.DisplayMember = "Table1.ContentType"
        Me.ddAffinity_ContentTypeID.FormattingEnabled = True
        Me.ddAffinity_ContentTypeID.Location = New System.Drawing.Point(11, 68)
        Me.ddAffinity_ContentTypeID.Name = "ddAffinity_ContentTypeID"
        Me.ddAffinity_ContentTypeID.Size = New System.Drawing.Size(484, 22)
        Me.ddAffinity_ContentTypeID.TabIndex = 2
        Me.ddAffinity_ContentTypeID.ValueMember = "Table1.ContentTypeID"
        Me.ddAffinity_ContentTypeID.Visible = False
        '
        'dsContentTypes
        '
        Me.dsContentTypes.DataSetName = "NewDataSet"
        Me.dsContentTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable6})
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn13, Me.DataColumn14})
        Me.DataTable6.TableName = "Table1"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "ContentType"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "ContentTypeID"
        Me.DataColumn14.DataType = GetType(Integer)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(320, 14)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Community (Social Network) Group Affiliation Type"
        '
        'ddAffinity_AffCodeTypeID
        '
        Me.ddAffinity_AffCodeTypeID.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsSettings1, "Settings.AFFINITY_AffCodeTypeID", True))
        Me.ddAffinity_AffCodeTypeID.DataSource = Me.dsAffCodeTypes
        Me.ddAffinity_AffCodeTypeID.DisplayMember = "Table1.AffCodeType"
        Me.ddAffinity_AffCodeTypeID.FormattingEnabled = True
        Me.ddAffinity_AffCodeTypeID.Location = New System.Drawing.Point(11, 26)
        Me.ddAffinity_AffCodeTypeID.Name = "ddAffinity_AffCodeTypeID"
        Me.ddAffinity_AffCodeTypeID.Size = New System.Drawing.Size(484, 22)
        Me.ddAffinity_AffCodeTypeID.TabIndex = 0
        Me.ddAffinity_AffCodeTypeID.ValueMember = "Table1.AffCodeTypeID"
        '
        'dsAffCodeTypes
        '
        Me.dsAffCodeTypes.DataSetName = "NewDataSet"
        Me.dsAffCodeTypes.Tables.AddRange(New System.Data.DataTable() {Me.DataTable5})
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12})
        Me.DataTable5.TableName = "Table1"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "AffCodeTypeID"
        Me.DataColumn11.DataType = GetType(Integer)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "AffCodeType"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.cmdSaveDashboardSettings)
        Me.TabPage13.Controls.Add(Me.Label55)
        Me.TabPage13.Controls.Add(Me.ddDashboardSettingsUsers)
        Me.TabPage13.Controls.Add(Me.grpReferralSummaryExecutiveDashboard)
        Me.TabPage13.Controls.Add(Me.chkShowReferralSummaryExecutiveDashboard)
        Me.TabPage13.Controls.Add(Me.grpMembershipExecutiveSummary)
        Me.TabPage13.Controls.Add(Me.chkShowMembershipExecutiveDashboard)
        Me.TabPage13.Location = New System.Drawing.Point(4, 40)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(835, 505)
        Me.TabPage13.TabIndex = 13
        Me.TabPage13.Text = "Dashboard Settings"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'cmdSaveDashboardSettings
        '
        Me.cmdSaveDashboardSettings.Location = New System.Drawing.Point(295, 29)
        Me.cmdSaveDashboardSettings.Name = "cmdSaveDashboardSettings"
        Me.cmdSaveDashboardSettings.Size = New System.Drawing.Size(238, 23)
        Me.cmdSaveDashboardSettings.TabIndex = 6
        Me.cmdSaveDashboardSettings.Text = "Save User Dashboard Settings"
        Me.cmdSaveDashboardSettings.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(15, 13)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(36, 14)
        Me.Label55.TabIndex = 5
        Me.Label55.Text = "User"
        '
        'ddDashboardSettingsUsers
        '
        Me.ddDashboardSettingsUsers.DataSource = Me.DsUsers2
        Me.ddDashboardSettingsUsers.DisplayMember = "Users.UserName"
        Me.ddDashboardSettingsUsers.FormattingEnabled = True
        Me.ddDashboardSettingsUsers.Location = New System.Drawing.Point(11, 30)
        Me.ddDashboardSettingsUsers.Name = "ddDashboardSettingsUsers"
        Me.ddDashboardSettingsUsers.Size = New System.Drawing.Size(278, 22)
        Me.ddDashboardSettingsUsers.TabIndex = 4
        Me.ddDashboardSettingsUsers.ValueMember = "Users.UserNum"
        '
        'DsUsers2
        '
        Me.DsUsers2.DataSetName = "dsUsers"
        Me.DsUsers2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'grpReferralSummaryExecutiveDashboard
        '
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.Label53)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.Label52)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.txtReferralSummaryExecutiveDashboardRefreshRate)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.Label51)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.txtReferralSummaryExecutiveDashboardTopN)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.txtReferralSummaryExecutiveDashboardTitle)
        Me.grpReferralSummaryExecutiveDashboard.Controls.Add(Me.Label50)
        Me.grpReferralSummaryExecutiveDashboard.Location = New System.Drawing.Point(11, 355)
        Me.grpReferralSummaryExecutiveDashboard.Name = "grpReferralSummaryExecutiveDashboard"
        Me.grpReferralSummaryExecutiveDashboard.Size = New System.Drawing.Size(804, 145)
        Me.grpReferralSummaryExecutiveDashboard.TabIndex = 3
        Me.grpReferralSummaryExecutiveDashboard.TabStop = False
        Me.grpReferralSummaryExecutiveDashboard.Text = "Referral Summary Setting Overrides:"
        '
        'txtReferralSummaryExecutiveDashboardOtherReferralsLabel
        '
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Location = New System.Drawing.Point(308, 80)
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Name = "txtReferralSummaryExecutiveDashboardOtherReferralsLabel"
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Size = New System.Drawing.Size(490, 22)
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel.TabIndex = 24
        Me.txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Text = "Other Referrals"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 83)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(302, 14)
        Me.Label53.TabIndex = 23
        Me.Label53.Text = "Referral types not in the Top N will be labeled :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 116)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(235, 14)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Interval  in seconds to refresh data:"
        '
        'txtReferralSummaryExecutiveDashboardRefreshRate
        '
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.Location = New System.Drawing.Point(308, 108)
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.Name = "txtReferralSummaryExecutiveDashboardRefreshRate"
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.Size = New System.Drawing.Size(63, 22)
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.TabIndex = 27
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.Text = "5"
        Me.txtReferralSummaryExecutiveDashboardRefreshRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(256, 14)
        Me.Label51.TabIndex = 23
        Me.Label51.Text = "Display Top N referral types where N is:"
        '
        'txtReferralSummaryExecutiveDashboardTopN
        '
        Me.txtReferralSummaryExecutiveDashboardTopN.Location = New System.Drawing.Point(308, 49)
        Me.txtReferralSummaryExecutiveDashboardTopN.Name = "txtReferralSummaryExecutiveDashboardTopN"
        Me.txtReferralSummaryExecutiveDashboardTopN.Size = New System.Drawing.Size(63, 22)
        Me.txtReferralSummaryExecutiveDashboardTopN.TabIndex = 25
        Me.txtReferralSummaryExecutiveDashboardTopN.Text = "5"
        Me.txtReferralSummaryExecutiveDashboardTopN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReferralSummaryExecutiveDashboardTitle
        '
        Me.txtReferralSummaryExecutiveDashboardTitle.Location = New System.Drawing.Point(46, 21)
        Me.txtReferralSummaryExecutiveDashboardTitle.Name = "txtReferralSummaryExecutiveDashboardTitle"
        Me.txtReferralSummaryExecutiveDashboardTitle.Size = New System.Drawing.Size(752, 22)
        Me.txtReferralSummaryExecutiveDashboardTitle.TabIndex = 24
        Me.txtReferralSummaryExecutiveDashboardTitle.Text = "Referral Executive Dashboard"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(7, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(33, 14)
        Me.Label50.TabIndex = 23
        Me.Label50.Text = "Title"
        '
        'chkShowReferralSummaryExecutiveDashboard
        '
        Me.chkShowReferralSummaryExecutiveDashboard.AccessibleDescription = ""
        Me.chkShowReferralSummaryExecutiveDashboard.AutoSize = True
        Me.chkShowReferralSummaryExecutiveDashboard.Checked = True
        Me.chkShowReferralSummaryExecutiveDashboard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowReferralSummaryExecutiveDashboard.Location = New System.Drawing.Point(8, 331)
        Me.chkShowReferralSummaryExecutiveDashboard.Name = "chkShowReferralSummaryExecutiveDashboard"
        Me.chkShowReferralSummaryExecutiveDashboard.Size = New System.Drawing.Size(313, 18)
        Me.chkShowReferralSummaryExecutiveDashboard.TabIndex = 2
        Me.chkShowReferralSummaryExecutiveDashboard.Text = "Show Referral Summary Executive Dashboard"
        Me.chkShowReferralSummaryExecutiveDashboard.UseVisualStyleBackColor = True
        '
        'grpMembershipExecutiveSummary
        '
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryOthersLbel)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label54)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup5Label)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label48)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup4label)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label47)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup3Label)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label46)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup2Label)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label45)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label49)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup5Value)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup4Value)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummarygroup3Value)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup2Value)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup1Label)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label44)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryGroup1Value)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label43)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.txtMembershipExecutiveSummaryTitle)
        Me.grpMembershipExecutiveSummary.Controls.Add(Me.Label42)
        Me.grpMembershipExecutiveSummary.Location = New System.Drawing.Point(8, 82)
        Me.grpMembershipExecutiveSummary.Name = "grpMembershipExecutiveSummary"
        Me.grpMembershipExecutiveSummary.Size = New System.Drawing.Size(804, 243)
        Me.grpMembershipExecutiveSummary.TabIndex = 1
        Me.grpMembershipExecutiveSummary.TabStop = False
        Me.grpMembershipExecutiveSummary.Text = "Membership Executive Dashboard Setting Overrides:"
        '
        'txtMembershipExecutiveSummaryOthersLbel
        '
        Me.txtMembershipExecutiveSummaryOthersLbel.AcceptsTab = True
        Me.txtMembershipExecutiveSummaryOthersLbel.Location = New System.Drawing.Point(260, 203)
        Me.txtMembershipExecutiveSummaryOthersLbel.Name = "txtMembershipExecutiveSummaryOthersLbel"
        Me.txtMembershipExecutiveSummaryOthersLbel.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryOthersLbel.TabIndex = 24
        Me.txtMembershipExecutiveSummaryOthersLbel.Text = "201 Employees Or More"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(26, 211)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(206, 14)
        Me.Label54.TabIndex = 23
        Me.Label54.Text = "Membership Distribution Others"
        '
        'txtMembershipExecutiveSummaryGroup5Label
        '
        Me.txtMembershipExecutiveSummaryGroup5Label.AcceptsTab = True
        Me.txtMembershipExecutiveSummaryGroup5Label.Location = New System.Drawing.Point(260, 175)
        Me.txtMembershipExecutiveSummaryGroup5Label.Name = "txtMembershipExecutiveSummaryGroup5Label"
        Me.txtMembershipExecutiveSummaryGroup5Label.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryGroup5Label.TabIndex = 22
        Me.txtMembershipExecutiveSummaryGroup5Label.Text = "151 To 200 Employees"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(26, 183)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(213, 14)
        Me.Label48.TabIndex = 21
        Me.Label48.Text = "Membership Distribution Group 5"
        '
        'txtMembershipExecutiveSummaryGroup4label
        '
        Me.txtMembershipExecutiveSummaryGroup4label.Location = New System.Drawing.Point(260, 147)
        Me.txtMembershipExecutiveSummaryGroup4label.Name = "txtMembershipExecutiveSummaryGroup4label"
        Me.txtMembershipExecutiveSummaryGroup4label.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryGroup4label.TabIndex = 20
        Me.txtMembershipExecutiveSummaryGroup4label.Text = "101 To 150 Employees"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(26, 155)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(213, 14)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "Membership Distribution Group 4"
        '
        'txtMembershipExecutiveSummaryGroup3Label
        '
        Me.txtMembershipExecutiveSummaryGroup3Label.Location = New System.Drawing.Point(260, 119)
        Me.txtMembershipExecutiveSummaryGroup3Label.Name = "txtMembershipExecutiveSummaryGroup3Label"
        Me.txtMembershipExecutiveSummaryGroup3Label.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryGroup3Label.TabIndex = 18
        Me.txtMembershipExecutiveSummaryGroup3Label.Text = "51 To 100 Employees"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(26, 127)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(213, 14)
        Me.Label46.TabIndex = 17
        Me.Label46.Text = "Membership Distribution Group 3"
        '
        'txtMembershipExecutiveSummaryGroup2Label
        '
        Me.txtMembershipExecutiveSummaryGroup2Label.AcceptsTab = True
        Me.txtMembershipExecutiveSummaryGroup2Label.Location = New System.Drawing.Point(260, 91)
        Me.txtMembershipExecutiveSummaryGroup2Label.Name = "txtMembershipExecutiveSummaryGroup2Label"
        Me.txtMembershipExecutiveSummaryGroup2Label.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryGroup2Label.TabIndex = 16
        Me.txtMembershipExecutiveSummaryGroup2Label.Tag = ""
        Me.txtMembershipExecutiveSummaryGroup2Label.Text = "26 To 50 Employees"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(26, 99)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(213, 14)
        Me.Label45.TabIndex = 15
        Me.Label45.Text = "Membership Distribution Group 2"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(257, 46)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(85, 14)
        Me.Label49.TabIndex = 14
        Me.Label49.Text = "Range Label"
        '
        'txtMembershipExecutiveSummaryGroup5Value
        '
        Me.txtMembershipExecutiveSummaryGroup5Value.AcceptsReturn = True
        Me.txtMembershipExecutiveSummaryGroup5Value.Location = New System.Drawing.Point(723, 175)
        Me.txtMembershipExecutiveSummaryGroup5Value.Name = "txtMembershipExecutiveSummaryGroup5Value"
        Me.txtMembershipExecutiveSummaryGroup5Value.Size = New System.Drawing.Size(63, 22)
        Me.txtMembershipExecutiveSummaryGroup5Value.TabIndex = 13
        Me.txtMembershipExecutiveSummaryGroup5Value.Text = "200"
        Me.txtMembershipExecutiveSummaryGroup5Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMembershipExecutiveSummaryGroup4Value
        '
        Me.txtMembershipExecutiveSummaryGroup4Value.AcceptsReturn = True
        Me.txtMembershipExecutiveSummaryGroup4Value.Location = New System.Drawing.Point(723, 147)
        Me.txtMembershipExecutiveSummaryGroup4Value.Name = "txtMembershipExecutiveSummaryGroup4Value"
        Me.txtMembershipExecutiveSummaryGroup4Value.Size = New System.Drawing.Size(63, 22)
        Me.txtMembershipExecutiveSummaryGroup4Value.TabIndex = 11
        Me.txtMembershipExecutiveSummaryGroup4Value.Text = "150"
        Me.txtMembershipExecutiveSummaryGroup4Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMembershipExecutiveSummarygroup3Value
        '
        Me.txtMembershipExecutiveSummarygroup3Value.Location = New System.Drawing.Point(723, 119)
        Me.txtMembershipExecutiveSummarygroup3Value.Name = "txtMembershipExecutiveSummarygroup3Value"
        Me.txtMembershipExecutiveSummarygroup3Value.Size = New System.Drawing.Size(63, 22)
        Me.txtMembershipExecutiveSummarygroup3Value.TabIndex = 9
        Me.txtMembershipExecutiveSummarygroup3Value.Text = "100"
        Me.txtMembershipExecutiveSummarygroup3Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMembershipExecutiveSummaryGroup2Value
        '
        Me.txtMembershipExecutiveSummaryGroup2Value.AcceptsReturn = True
        Me.txtMembershipExecutiveSummaryGroup2Value.Location = New System.Drawing.Point(723, 91)
        Me.txtMembershipExecutiveSummaryGroup2Value.Name = "txtMembershipExecutiveSummaryGroup2Value"
        Me.txtMembershipExecutiveSummaryGroup2Value.Size = New System.Drawing.Size(63, 22)
        Me.txtMembershipExecutiveSummaryGroup2Value.TabIndex = 7
        Me.txtMembershipExecutiveSummaryGroup2Value.Text = "50"
        Me.txtMembershipExecutiveSummaryGroup2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMembershipExecutiveSummaryGroup1Label
        '
        Me.txtMembershipExecutiveSummaryGroup1Label.Location = New System.Drawing.Point(260, 63)
        Me.txtMembershipExecutiveSummaryGroup1Label.Name = "txtMembershipExecutiveSummaryGroup1Label"
        Me.txtMembershipExecutiveSummaryGroup1Label.Size = New System.Drawing.Size(393, 22)
        Me.txtMembershipExecutiveSummaryGroup1Label.TabIndex = 5
        Me.txtMembershipExecutiveSummaryGroup1Label.Text = "25 Employees Or Less"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(658, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(127, 14)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "Range Upper Value"
        '
        'txtMembershipExecutiveSummaryGroup1Value
        '
        Me.txtMembershipExecutiveSummaryGroup1Value.AcceptsReturn = True
        Me.txtMembershipExecutiveSummaryGroup1Value.Location = New System.Drawing.Point(723, 63)
        Me.txtMembershipExecutiveSummaryGroup1Value.Name = "txtMembershipExecutiveSummaryGroup1Value"
        Me.txtMembershipExecutiveSummaryGroup1Value.Size = New System.Drawing.Size(63, 22)
        Me.txtMembershipExecutiveSummaryGroup1Value.TabIndex = 3
        Me.txtMembershipExecutiveSummaryGroup1Value.Text = "25"
        Me.txtMembershipExecutiveSummaryGroup1Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(26, 71)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(213, 14)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Membership Distribution Group 1"
        '
        'txtMembershipExecutiveSummaryTitle
        '
        Me.txtMembershipExecutiveSummaryTitle.Location = New System.Drawing.Point(46, 21)
        Me.txtMembershipExecutiveSummaryTitle.Name = "txtMembershipExecutiveSummaryTitle"
        Me.txtMembershipExecutiveSummaryTitle.Size = New System.Drawing.Size(752, 22)
        Me.txtMembershipExecutiveSummaryTitle.TabIndex = 1
        Me.txtMembershipExecutiveSummaryTitle.Text = "Membership Executive Dashboard"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(7, 24)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(33, 14)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Title"
        '
        'chkShowMembershipExecutiveDashboard
        '
        Me.chkShowMembershipExecutiveDashboard.AutoSize = True
        Me.chkShowMembershipExecutiveDashboard.Checked = True
        Me.chkShowMembershipExecutiveDashboard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowMembershipExecutiveDashboard.Location = New System.Drawing.Point(8, 58)
        Me.chkShowMembershipExecutiveDashboard.Name = "chkShowMembershipExecutiveDashboard"
        Me.chkShowMembershipExecutiveDashboard.Size = New System.Drawing.Size(278, 18)
        Me.chkShowMembershipExecutiveDashboard.TabIndex = 0
        Me.chkShowMembershipExecutiveDashboard.Text = "Show Membership Executive Dashboard"
        Me.chkShowMembershipExecutiveDashboard.UseVisualStyleBackColor = True
        '
        'tpCapWiz
        '
        Me.tpCapWiz.Controls.Add(Me.GroupBox11)
        Me.tpCapWiz.Location = New System.Drawing.Point(4, 40)
        Me.tpCapWiz.Name = "tpCapWiz"
        Me.tpCapWiz.Size = New System.Drawing.Size(835, 505)
        Me.tpCapWiz.TabIndex = 14
        Me.tpCapWiz.Text = "CapWiz"
        Me.tpCapWiz.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtCapWizClientID)
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.txtCapWizPassword)
        Me.GroupBox11.Controls.Add(Me.txtCapWizUsername)
        Me.GroupBox11.Controls.Add(Me.Label59)
        Me.GroupBox11.Controls.Add(Me.Label60)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(224, 170)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "CapWiz Settings:"
        '
        'txtCapWizClientID
        '
        Me.txtCapWizClientID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.CapWiz_ClientID", True))
        Me.txtCapWizClientID.Location = New System.Drawing.Point(15, 119)
        Me.txtCapWizClientID.Name = "txtCapWizClientID"
        Me.txtCapWizClientID.Size = New System.Drawing.Size(186, 22)
        Me.txtCapWizClientID.TabIndex = 5
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(15, 102)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(66, 14)
        Me.Label56.TabIndex = 4
        Me.Label56.Text = "Client ID:"
        '
        'txtCapWizPassword
        '
        Me.txtCapWizPassword.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.CapWiz_Password", True))
        Me.txtCapWizPassword.Location = New System.Drawing.Point(15, 77)
        Me.txtCapWizPassword.Name = "txtCapWizPassword"
        Me.txtCapWizPassword.Size = New System.Drawing.Size(186, 22)
        Me.txtCapWizPassword.TabIndex = 3
        '
        'txtCapWizUsername
        '
        Me.txtCapWizUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsSettings1, "Settings.CapWiz_Username", True))
        Me.txtCapWizUsername.Location = New System.Drawing.Point(15, 35)
        Me.txtCapWizUsername.Name = "txtCapWizUsername"
        Me.txtCapWizUsername.Size = New System.Drawing.Size(186, 22)
        Me.txtCapWizUsername.TabIndex = 2
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(15, 60)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 14)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = "Password:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(15, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(76, 14)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Username:"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.GroupBox14)
        Me.TabPage14.Location = New System.Drawing.Point(4, 40)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(835, 505)
        Me.TabPage14.TabIndex = 17
        Me.TabPage14.Text = "Revenue"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkIncludeSPStartDateAndDueDate)
        Me.GroupBox14.Controls.Add(Me.dteTransactionLockOutDate)
        Me.GroupBox14.Controls.Add(Me.chkCashBasisPost)
        Me.GroupBox14.Controls.Add(Me.Label64)
        Me.GroupBox14.Controls.Add(Me.dteLockOutTransactionDates)
        Me.GroupBox14.Location = New System.Drawing.Point(18, 17)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(695, 118)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Posting Options"
        '
        'chkIncludeSPStartDateAndDueDate
        '
        Me.chkIncludeSPStartDateAndDueDate.AutoSize = True
        Me.chkIncludeSPStartDateAndDueDate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Revenue_IncludeServicePeriodStartDateAndDueDateInCloseOut", True))
        Me.chkIncludeSPStartDateAndDueDate.Location = New System.Drawing.Point(7, 69)
        Me.chkIncludeSPStartDateAndDueDate.Name = "chkIncludeSPStartDateAndDueDate"
        Me.chkIncludeSPStartDateAndDueDate.Size = New System.Drawing.Size(406, 18)
        Me.chkIncludeSPStartDateAndDueDate.TabIndex = 3
        Me.chkIncludeSPStartDateAndDueDate.Text = "Include Service Period Start Date and Due Date in Close Out"
        Me.chkIncludeSPStartDateAndDueDate.UseVisualStyleBackColor = True
        Me.chkIncludeSPStartDateAndDueDate.Visible = False
        '
        'dteTransactionLockOutDate
        '
        Me.dteTransactionLockOutDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsSettings1, "Settings.Revenue_TransactionLockOutDate", True))
        Me.dteTransactionLockOutDate.Enabled = False
        Me.dteTransactionLockOutDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTransactionLockOutDate.Location = New System.Drawing.Point(534, 85)
        Me.dteTransactionLockOutDate.Name = "dteTransactionLockOutDate"
        Me.dteTransactionLockOutDate.Size = New System.Drawing.Size(129, 22)
        Me.dteTransactionLockOutDate.TabIndex = 2
        '
        'chkCashBasisPost
        '
        Me.chkCashBasisPost.AutoSize = True
        Me.chkCashBasisPost.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions", True))
        Me.chkCashBasisPost.Location = New System.Drawing.Point(7, 22)
        Me.chkCashBasisPost.Name = "chkCashBasisPost"
        Me.chkCashBasisPost.Size = New System.Drawing.Size(657, 18)
        Me.chkCashBasisPost.TabIndex = 0
        Me.chkCashBasisPost.Text = "DO NOT flag cash basis invoice line items as posted when the invoice payment trans" &
            "action is posted"
        Me.chkCashBasisPost.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 91)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(517, 14)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "Do not allow transactions to be posted with an apply date prior to and including:"
        '
        'dteLockOutTransactionDates
        '
        Me.dteLockOutTransactionDates.AutoSize = True
        Me.dteLockOutTransactionDates.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.Revenue_LockOutTransactionDates", True))
        Me.dteLockOutTransactionDates.Location = New System.Drawing.Point(7, 46)
        Me.dteLockOutTransactionDates.Name = "dteLockOutTransactionDates"
        Me.dteLockOutTransactionDates.Size = New System.Drawing.Size(252, 18)
        Me.dteLockOutTransactionDates.TabIndex = 0
        Me.dteLockOutTransactionDates.Text = "Close out transaction posting dates"
        Me.dteLockOutTransactionDates.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkDisableSEORedirects)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(835, 505)
        Me.TabPage2.TabIndex = 18
        Me.TabPage2.Text = "SEO"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkDisableSEORedirects
        '
        Me.chkDisableSEORedirects.AutoSize = True
        Me.chkDisableSEORedirects.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsSettings1, "Settings.SEO_DisableLegacyURLRedirects", True))
        Me.chkDisableSEORedirects.Location = New System.Drawing.Point(25, 30)
        Me.chkDisableSEORedirects.Name = "chkDisableSEORedirects"
        Me.chkDisableSEORedirects.Size = New System.Drawing.Size(209, 18)
        Me.chkDisableSEORedirects.TabIndex = 0
        Me.chkDisableSEORedirects.Text = "Enable SEO Legacy Redirects"
        Me.chkDisableSEORedirects.UseVisualStyleBackColor = True
        '
        'lblEmailDisabledOverlay
        '
        Me.lblEmailDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmailDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblEmailDisabledOverlay.Name = "lblEmailDisabledOverlay"
        Me.lblEmailDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblEmailDisabledOverlay.Size = New System.Drawing.Size(835, 472)
        Me.lblEmailDisabledOverlay.TabIndex = 14
        Me.lblEmailDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
            "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblEmailDisabledOverlay.Visible = False
        '
        'lblHtmlTemplateDisabledOverlay
        '
        Me.lblHtmlTemplateDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHtmlTemplateDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblHtmlTemplateDisabledOverlay.Name = "lblHtmlTemplateDisabledOverlay"
        Me.lblHtmlTemplateDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblHtmlTemplateDisabledOverlay.Size = New System.Drawing.Size(835, 472)
        Me.lblHtmlTemplateDisabledOverlay.TabIndex = 14
        Me.lblHtmlTemplateDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
            "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblHtmlTemplateDisabledOverlay.Visible = False
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "QuickBook Files|*.qbw|All Files|*.*"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "FolderBrowserDialog1"
        '
        'txtAnnonymousProfileReturn
        '
        Me.txtAnnonymousProfileReturn.Location = New System.Drawing.Point(606, 4)
        Me.txtAnnonymousProfileReturn.Name = "txtAnnonymousProfileReturn"
        Me.txtAnnonymousProfileReturn.Size = New System.Drawing.Size(28, 22)
        Me.txtAnnonymousProfileReturn.TabIndex = 5
        Me.txtAnnonymousProfileReturn.Visible = False
        '
        'lblEmailProvidersDisabledOverlay
        '
        Me.lblEmailProvidersDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmailProvidersDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblEmailProvidersDisabledOverlay.Name = "lblEmailProvidersDisabledOverlay"
        Me.lblEmailProvidersDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblEmailProvidersDisabledOverlay.Size = New System.Drawing.Size(835, 472)
        Me.lblEmailProvidersDisabledOverlay.TabIndex = 15
        Me.lblEmailProvidersDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
            "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblEmailProvidersDisabledOverlay.Visible = False
        '
        'lblSalesDisabledOverlay
        '
        Me.lblSalesDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSalesDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblSalesDisabledOverlay.Name = "lblSalesDisabledOverlay"
        Me.lblSalesDisabledOverlay.Size = New System.Drawing.Size(835, 472)
        Me.lblSalesDisabledOverlay.TabIndex = 15
        Me.lblSalesDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
            "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblSalesDisabledOverlay.Visible = False
        '
        'frmSettings
        '
        Me.ClientSize = New System.Drawing.Size(845, 627)
        Me.Controls.Add(Me.txtAnnonymousProfileReturn)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Atlas Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsSettings1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.dsSMTPDeliveryMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpPayPal.ResumeLayout(False)
        Me.grpPayPal.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.grpTPN.ResumeLayout(False)
        Me.grpTPN.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tpFaxing.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dsUserRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.dsCreditCardProcessingMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpExactTarget.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tpConstantContact.ResumeLayout(False)
        Me.tpConstantContact.PerformLayout()
        Me.grpConstantContact.ResumeLayout(False)
        Me.grpConstantContact.PerformLayout()
        Me.tpExactTarget2.ResumeLayout(False)
        Me.tpExactTarget2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.tpInformz.ResumeLayout(False)
        Me.tpInformz.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tpMailChimp.ResumeLayout(False)
        Me.tpMailChimp.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsHTMLTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSocialNetwork.ResumeLayout(False)
        Me.tpSocialNetwork.PerformLayout()
        CType(Me.dsContentTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAffCodeTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.DsUsers2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReferralSummaryExecutiveDashboard.ResumeLayout(False)
        Me.grpReferralSummaryExecutiveDashboard.PerformLayout()
        Me.grpMembershipExecutiveSummary.ResumeLayout(False)
        Me.grpMembershipExecutiveSummary.PerformLayout()
        Me.tpCapWiz.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
