Partial Class frmProfilesMainCertificationActivity
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabsCertification = New System.Windows.Forms.TabControl()
        Me.pgCertifications = New System.Windows.Forms.TabPage()
        Me.pnlCertificationsMainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.pnlCertificationsSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.pnlCertificationsControls = New System.Windows.Forms.FlowLayoutPanel()
        Me.tblCertificationsControls = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAddCertfication = New System.Windows.Forms.Button()
        Me.lblCertificationsTitle = New System.Windows.Forms.Label()
        Me.lblNoMoreCertifications = New System.Windows.Forms.Label()
        Me.dgProfileCertifications = New System.Windows.Forms.DataGridView()
        Me.dvgCertificationsEdit = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.dvgCertificationsDelete = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.dvgCertificationsCertificationType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationsCerticficationNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationsCertificationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationsReinstated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationExpirationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationExpired = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblNoCertificationsForClient = New System.Windows.Forms.Label()
        Me.pnlCertificationRequirementsSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.pnlCertificationRequirementsTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblCertificationRequirements = New System.Windows.Forms.Label()
        Me.dgCertificationRequirements = New System.Windows.Forms.DataGridView()
        Me.tblNoCertificationTypesContainer = New System.Windows.Forms.TableLayoutPanel()
        Me.lnkCertificationsTryAgain = New System.Windows.Forms.LinkLabel()
        Me.lnkNoCertificationTypes = New System.Windows.Forms.LinkLabel()
        Me.pgCEUs = New System.Windows.Forms.TabPage()
        Me.pnlCEUSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.pnlCEUFormControlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.tblCEUsControls = New System.Windows.Forms.TableLayoutPanel()
        Me.btnAddCEUCertificationActivity = New System.Windows.Forms.Button()
        Me.lblCEUTabTitle = New System.Windows.Forms.Label()
        Me.dgCEUCertificationActivities = New System.Windows.Forms.DataGridView()
        Me.dgvCEUEdit = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.dvgCEUDelete = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.dgvCEUCECreditTypesColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgvCEUActivitySourcesColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgvCEUsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCEUActivityDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCEUExpirationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvCEUExpiredColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblNoCEUCertificationActivitiesForClient = New System.Windows.Forms.Label()
        Me.tblNoCEUsContainer = New System.Windows.Forms.TableLayoutPanel()
        Me.lnkNoCECreditTypes = New System.Windows.Forms.LinkLabel()
        Me.lnkCEUTryAgain = New System.Windows.Forms.LinkLabel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.pnlLoading = New System.Windows.Forms.FlowLayoutPanel()
        Me.ToolTipControl = New System.Windows.Forms.ToolTip(Me.components)
        Me.dvgCertificaitonRequirementCECreditType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dvgCertificaitonRequirementCEUsRequired = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificaitonRequirementCEUsEarned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificaitonRequirementCEUsRemaining = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCertificationsDisabledOverlay = New System.Windows.Forms.Label()
        Me.tabsCertification.SuspendLayout()
        Me.pgCertifications.SuspendLayout()
        CType(Me.pnlCertificationsMainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCertificationsMainSplitContainer.Panel1.SuspendLayout()
        Me.pnlCertificationsMainSplitContainer.Panel2.SuspendLayout()
        Me.pnlCertificationsMainSplitContainer.SuspendLayout()
        CType(Me.pnlCertificationsSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCertificationsSplitContainer.Panel1.SuspendLayout()
        Me.pnlCertificationsSplitContainer.Panel2.SuspendLayout()
        Me.pnlCertificationsSplitContainer.SuspendLayout()
        Me.pnlCertificationsControls.SuspendLayout()
        Me.tblCertificationsControls.SuspendLayout()
        CType(Me.dgProfileCertifications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCertificationRequirementsSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCertificationRequirementsSplitContainer.Panel1.SuspendLayout()
        Me.pnlCertificationRequirementsSplitContainer.Panel2.SuspendLayout()
        Me.pnlCertificationRequirementsSplitContainer.SuspendLayout()
        Me.pnlCertificationRequirementsTop.SuspendLayout()
        CType(Me.dgCertificationRequirements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblNoCertificationTypesContainer.SuspendLayout()
        Me.pgCEUs.SuspendLayout()
        CType(Me.pnlCEUSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCEUSplitContainer.Panel1.SuspendLayout()
        Me.pnlCEUSplitContainer.Panel2.SuspendLayout()
        Me.pnlCEUSplitContainer.SuspendLayout()
        Me.pnlCEUFormControlButtons.SuspendLayout()
        Me.tblCEUsControls.SuspendLayout()
        CType(Me.dgCEUCertificationActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblNoCEUsContainer.SuspendLayout()
        Me.pnlLoading.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabsCertification
        '
        Me.tabsCertification.CausesValidation = False
        Me.tabsCertification.Controls.Add(Me.pgCertifications)
        Me.tabsCertification.Controls.Add(Me.pgCEUs)
        Me.tabsCertification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsCertification.Location = New System.Drawing.Point(0, 0)
        Me.tabsCertification.Name = "tabsCertification"
        Me.tabsCertification.SelectedIndex = 0
        Me.tabsCertification.Size = New System.Drawing.Size(496, 388)
        Me.tabsCertification.TabIndex = 1
        '
        'pgCertifications
        '
        Me.pgCertifications.BackColor = System.Drawing.Color.Transparent
        Me.pgCertifications.Controls.Add(Me.pnlCertificationsMainSplitContainer)
        Me.pgCertifications.Controls.Add(Me.tblNoCertificationTypesContainer)
        Me.pgCertifications.Location = New System.Drawing.Point(4, 22)
        Me.pgCertifications.Name = "pgCertifications"
        Me.pgCertifications.Padding = New System.Windows.Forms.Padding(3)
        Me.pgCertifications.Size = New System.Drawing.Size(488, 362)
        Me.pgCertifications.TabIndex = 0
        Me.pgCertifications.Text = "Certifications"
        '
        'pnlCertificationsMainSplitContainer
        '
        Me.pnlCertificationsMainSplitContainer.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCertificationsMainSplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCertificationsMainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCertificationsMainSplitContainer.Location = New System.Drawing.Point(3, 3)
        Me.pnlCertificationsMainSplitContainer.Name = "pnlCertificationsMainSplitContainer"
        Me.pnlCertificationsMainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'pnlCertificationsMainSplitContainer.Panel1
        '
        Me.pnlCertificationsMainSplitContainer.Panel1.Controls.Add(Me.pnlCertificationsSplitContainer)
        '
        'pnlCertificationsMainSplitContainer.Panel2
        '
        Me.pnlCertificationsMainSplitContainer.Panel2.Controls.Add(Me.pnlCertificationRequirementsSplitContainer)
        Me.pnlCertificationsMainSplitContainer.Size = New System.Drawing.Size(482, 356)
        Me.pnlCertificationsMainSplitContainer.SplitterDistance = 174
        Me.pnlCertificationsMainSplitContainer.TabIndex = 0
        '
        'pnlCertificationsSplitContainer
        '
        Me.pnlCertificationsSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCertificationsSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.pnlCertificationsSplitContainer.IsSplitterFixed = True
        Me.pnlCertificationsSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlCertificationsSplitContainer.Name = "pnlCertificationsSplitContainer"
        Me.pnlCertificationsSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'pnlCertificationsSplitContainer.Panel1
        '
        Me.pnlCertificationsSplitContainer.Panel1.Controls.Add(Me.pnlCertificationsControls)
        '
        'pnlCertificationsSplitContainer.Panel2
        '
        Me.pnlCertificationsSplitContainer.Panel2.Controls.Add(Me.dgProfileCertifications)
        Me.pnlCertificationsSplitContainer.Panel2.Controls.Add(Me.lblNoCertificationsForClient)
        Me.pnlCertificationsSplitContainer.Size = New System.Drawing.Size(478, 170)
        Me.pnlCertificationsSplitContainer.SplitterDistance = 35
        Me.pnlCertificationsSplitContainer.TabIndex = 3
        '
        'pnlCertificationsControls
        '
        Me.pnlCertificationsControls.AutoSize = True
        Me.pnlCertificationsControls.Controls.Add(Me.tblCertificationsControls)
        Me.pnlCertificationsControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlCertificationsControls.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.pnlCertificationsControls.Name = "pnlCertificationsControls"
        Me.pnlCertificationsControls.Padding = New System.Windows.Forms.Padding(6, 3, 0, 0)
        Me.pnlCertificationsControls.Size = New System.Drawing.Size(555, 103)
        Me.pnlCertificationsControls.TabIndex = 0
        '
        'tblCertificationsControls
        '
        Me.tblCertificationsControls.AutoSize = True
        Me.tblCertificationsControls.ColumnCount = 3
        Me.tblCertificationsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCertificationsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCertificationsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCertificationsControls.Controls.Add(Me.btnAddCertfication, 1, 0)
        Me.tblCertificationsControls.Controls.Add(Me.lblCertificationsTitle, 0, 0)
        Me.tblCertificationsControls.Controls.Add(Me.lblNoMoreCertifications, 2, 0)
        Me.tblCertificationsControls.Location = New System.Drawing.Point(6, 3)
        Me.tblCertificationsControls.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCertificationsControls.Name = "tblCertificationsControls"
        Me.tblCertificationsControls.RowCount = 1
        Me.tblCertificationsControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationsControls.Size = New System.Drawing.Size(465, 26)
        Me.tblCertificationsControls.TabIndex = 1
        '
        'btnAddCertfication
        '
        Me.btnAddCertfication.AutoSize = True
        Me.btnAddCertfication.CausesValidation = False
        Me.btnAddCertfication.Location = New System.Drawing.Point(77, 0)
        Me.btnAddCertfication.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnAddCertfication.Name = "btnAddCertfication"
        Me.btnAddCertfication.Size = New System.Drawing.Size(115, 26)
        Me.btnAddCertfication.TabIndex = 4
        Me.btnAddCertfication.Text = "Add Certification"
        Me.btnAddCertfication.UseVisualStyleBackColor = True
        '
        'lblCertificationsTitle
        '
        Me.lblCertificationsTitle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCertificationsTitle.AutoSize = True
        Me.lblCertificationsTitle.Location = New System.Drawing.Point(0, 8)
        Me.lblCertificationsTitle.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblCertificationsTitle.Name = "lblCertificationsTitle"
        Me.lblCertificationsTitle.Size = New System.Drawing.Size(67, 13)
        Me.lblCertificationsTitle.TabIndex = 0
        Me.lblCertificationsTitle.Text = "Certifications"
        '
        'lblNoMoreCertifications
        '
        Me.lblNoMoreCertifications.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNoMoreCertifications.AutoSize = True
        Me.lblNoMoreCertifications.Location = New System.Drawing.Point(200, 8)
        Me.lblNoMoreCertifications.Margin = New System.Windows.Forms.Padding(8, 3, 0, 0)
        Me.lblNoMoreCertifications.Name = "lblNoMoreCertifications"
        Me.lblNoMoreCertifications.Size = New System.Drawing.Size(265, 13)
        Me.lblNoMoreCertifications.TabIndex = 5
        Me.lblNoMoreCertifications.Text = "This profile has a certification for all Certification Types."
        '
        'dgProfileCertifications
        '
        Me.dgProfileCertifications.AllowUserToAddRows = False
        Me.dgProfileCertifications.AllowUserToDeleteRows = False
        Me.dgProfileCertifications.AllowUserToOrderColumns = True
        Me.dgProfileCertifications.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgProfileCertifications.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvgCertificationsEdit, Me.dvgCertificationsDelete, Me.dvgCertificationsCertificationType, Me.dvgCertificationsCerticficationNumber, Me.dvgCertificationsCertificationDate, Me.dvgCertificationsReinstated, Me.dvgCertificationExpirationDate, Me.dvgCertificationExpired})
        Me.dgProfileCertifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgProfileCertifications.Location = New System.Drawing.Point(0, 0)
        Me.dgProfileCertifications.MultiSelect = False
        Me.dgProfileCertifications.Name = "dgProfileCertifications"
        Me.dgProfileCertifications.ReadOnly = True
        Me.dgProfileCertifications.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProfileCertifications.Size = New System.Drawing.Size(478, 131)
        Me.dgProfileCertifications.TabIndex = 2
        '
        'dvgCertificationsEdit
        '
        Me.dvgCertificationsEdit.DataPropertyName = "AddEditButtonText"
        DataGridViewCellStyle8.NullValue = "Test"
        Me.dvgCertificationsEdit.DefaultCellStyle = DataGridViewCellStyle8
        Me.dvgCertificationsEdit.FillWeight = 90.0!
        Me.dvgCertificationsEdit.HeaderText = ""
        Me.dvgCertificationsEdit.MinimumWidth = 20
        Me.dvgCertificationsEdit.Name = "dvgCertificationsEdit"
        Me.dvgCertificationsEdit.ReadOnly = True
        Me.dvgCertificationsEdit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dvgCertificationsEdit.Text = ""
        Me.dvgCertificationsEdit.ToolTipText = "Edit this certification"
        Me.dvgCertificationsEdit.VisitedLinkColor = System.Drawing.Color.Blue
        Me.dvgCertificationsEdit.Width = 20
        '
        'dvgCertificationsDelete
        '
        Me.dvgCertificationsDelete.DataPropertyName = "DeleteButtonText"
        Me.dvgCertificationsDelete.FillWeight = 90.0!
        Me.dvgCertificationsDelete.HeaderText = ""
        Me.dvgCertificationsDelete.MinimumWidth = 50
        Me.dvgCertificationsDelete.Name = "dvgCertificationsDelete"
        Me.dvgCertificationsDelete.ReadOnly = True
        Me.dvgCertificationsDelete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dvgCertificationsDelete.Text = ""
        Me.dvgCertificationsDelete.ToolTipText = "Delete this certification from this profile"
        Me.dvgCertificationsDelete.VisitedLinkColor = System.Drawing.Color.Blue
        Me.dvgCertificationsDelete.Width = 50
        '
        'dvgCertificationsCertificationType
        '
        Me.dvgCertificationsCertificationType.DataPropertyName = "CertificationTypeName"
        DataGridViewCellStyle1.NullValue = "(Not set)"
        Me.dvgCertificationsCertificationType.DefaultCellStyle = DataGridViewCellStyle1
        Me.dvgCertificationsCertificationType.HeaderText = "Certification Type"
        Me.dvgCertificationsCertificationType.MinimumWidth = 30
        Me.dvgCertificationsCertificationType.Name = "dvgCertificationsCertificationType"
        Me.dvgCertificationsCertificationType.ReadOnly = True
        Me.dvgCertificationsCertificationType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgCertificationsCertificationType.Width = 95
        '
        'dvgCertificationsCerticficationNumber
        '
        Me.dvgCertificationsCerticficationNumber.DataPropertyName = "ProfileCertificationCertificationNumber"
        DataGridViewCellStyle2.NullValue = "(not certified)"
        Me.dvgCertificationsCerticficationNumber.DefaultCellStyle = DataGridViewCellStyle2
        Me.dvgCertificationsCerticficationNumber.FillWeight = 90.0!
        Me.dvgCertificationsCerticficationNumber.HeaderText = "Certification #"
        Me.dvgCertificationsCerticficationNumber.Name = "dvgCertificationsCerticficationNumber"
        Me.dvgCertificationsCerticficationNumber.ReadOnly = True
        Me.dvgCertificationsCerticficationNumber.Width = 97
        '
        'dvgCertificationsCertificationDate
        '
        Me.dvgCertificationsCertificationDate.DataPropertyName = "ProfileCertificationCertificationDate"
        DataGridViewCellStyle3.Format = "d"
        Me.dvgCertificationsCertificationDate.DefaultCellStyle = DataGridViewCellStyle3
        Me.dvgCertificationsCertificationDate.HeaderText = "Certification"
        Me.dvgCertificationsCertificationDate.MinimumWidth = 30
        Me.dvgCertificationsCertificationDate.Name = "dvgCertificationsCertificationDate"
        Me.dvgCertificationsCertificationDate.ReadOnly = True
        Me.dvgCertificationsCertificationDate.Width = 87
        '
        'dvgCertificationsReinstated
        '
        Me.dvgCertificationsReinstated.DataPropertyName = "ProfileCertificationReinstatedDate"
        DataGridViewCellStyle4.Format = "d"
        Me.dvgCertificationsReinstated.DefaultCellStyle = DataGridViewCellStyle4
        Me.dvgCertificationsReinstated.HeaderText = "Renewed"
        Me.dvgCertificationsReinstated.MinimumWidth = 30
        Me.dvgCertificationsReinstated.Name = "dvgCertificationsReinstated"
        Me.dvgCertificationsReinstated.ReadOnly = True
        Me.dvgCertificationsReinstated.Width = 83
        '
        'dvgCertificationExpirationDate
        '
        Me.dvgCertificationExpirationDate.DataPropertyName = "ProfileCertificationExpirationDate"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = "test"
        Me.dvgCertificationExpirationDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.dvgCertificationExpirationDate.HeaderText = "Expiration Date"
        Me.dvgCertificationExpirationDate.Name = "dvgCertificationExpirationDate"
        Me.dvgCertificationExpirationDate.ReadOnly = True
        '
        'dvgCertificationExpired
        '
        Me.dvgCertificationExpired.DataPropertyName = "ProfileCertificationExpired"
        Me.dvgCertificationExpired.HeaderText = "Expired"
        Me.dvgCertificationExpired.Name = "dvgCertificationExpired"
        Me.dvgCertificationExpired.ReadOnly = True
        Me.dvgCertificationExpired.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'lblNoCertificationsForClient
        '
        Me.lblNoCertificationsForClient.AutoSize = True
        Me.lblNoCertificationsForClient.Location = New System.Drawing.Point(6, 3)
        Me.lblNoCertificationsForClient.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoCertificationsForClient.Name = "lblNoCertificationsForClient"
        Me.lblNoCertificationsForClient.Size = New System.Drawing.Size(84, 13)
        Me.lblNoCertificationsForClient.TabIndex = 3
        Me.lblNoCertificationsForClient.Text = "No Certifications"
        '
        'pnlCertificationRequirementsSplitContainer
        '
        Me.pnlCertificationRequirementsSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCertificationRequirementsSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.pnlCertificationRequirementsSplitContainer.IsSplitterFixed = True
        Me.pnlCertificationRequirementsSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlCertificationRequirementsSplitContainer.Name = "pnlCertificationRequirementsSplitContainer"
        Me.pnlCertificationRequirementsSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'pnlCertificationRequirementsSplitContainer.Panel1
        '
        Me.pnlCertificationRequirementsSplitContainer.Panel1.Controls.Add(Me.pnlCertificationRequirementsTop)
        '
        'pnlCertificationRequirementsSplitContainer.Panel2
        '
        Me.pnlCertificationRequirementsSplitContainer.Panel2.Controls.Add(Me.dgCertificationRequirements)
        Me.pnlCertificationRequirementsSplitContainer.Size = New System.Drawing.Size(478, 174)
        Me.pnlCertificationRequirementsSplitContainer.SplitterDistance = 28
        Me.pnlCertificationRequirementsSplitContainer.TabIndex = 2
        '
        'pnlCertificationRequirementsTop
        '
        Me.pnlCertificationRequirementsTop.AutoSize = True
        Me.pnlCertificationRequirementsTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCertificationRequirementsTop.Controls.Add(Me.lblCertificationRequirements)
        Me.pnlCertificationRequirementsTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlCertificationRequirementsTop.Name = "pnlCertificationRequirementsTop"
        Me.pnlCertificationRequirementsTop.Padding = New System.Windows.Forms.Padding(6, 6, 0, 0)
        Me.pnlCertificationRequirementsTop.Size = New System.Drawing.Size(230, 19)
        Me.pnlCertificationRequirementsTop.TabIndex = 0
        '
        'lblCertificationRequirements
        '
        Me.lblCertificationRequirements.AutoSize = True
        Me.lblCertificationRequirements.Location = New System.Drawing.Point(9, 6)
        Me.lblCertificationRequirements.Name = "lblCertificationRequirements"
        Me.lblCertificationRequirements.Size = New System.Drawing.Size(218, 13)
        Me.lblCertificationRequirements.TabIndex = 0
        Me.lblCertificationRequirements.Text = "Certification Requirements and Earned CEUs"
        '
        'dgCertificationRequirements
        '
        Me.dgCertificationRequirements.AllowUserToAddRows = False
        Me.dgCertificationRequirements.AllowUserToDeleteRows = False
        Me.dgCertificationRequirements.AllowUserToOrderColumns = True
        Me.dgCertificationRequirements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dvgCertificaitonRequirementCECreditType, Me.dvgCertificaitonRequirementCEUsRequired, Me.dvgCertificaitonRequirementCEUsEarned, Me.dvgCertificaitonRequirementCEUsRemaining, Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires, Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires})
        Me.dgCertificationRequirements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCertificationRequirements.Location = New System.Drawing.Point(0, 0)
        Me.dgCertificationRequirements.MultiSelect = False
        Me.dgCertificationRequirements.Name = "dgCertificationRequirements"
        Me.dgCertificationRequirements.ReadOnly = True
        Me.dgCertificationRequirements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCertificationRequirements.Size = New System.Drawing.Size(478, 142)
        Me.dgCertificationRequirements.TabIndex = 1
        '
        'tblNoCertificationTypesContainer
        '
        Me.tblNoCertificationTypesContainer.ColumnCount = 1
        Me.tblNoCertificationTypesContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblNoCertificationTypesContainer.Controls.Add(Me.lnkCertificationsTryAgain, 0, 1)
        Me.tblNoCertificationTypesContainer.Controls.Add(Me.lnkNoCertificationTypes, 0, 0)
        Me.tblNoCertificationTypesContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblNoCertificationTypesContainer.Location = New System.Drawing.Point(3, 3)
        Me.tblNoCertificationTypesContainer.Name = "tblNoCertificationTypesContainer"
        Me.tblNoCertificationTypesContainer.Padding = New System.Windows.Forms.Padding(6)
        Me.tblNoCertificationTypesContainer.RowCount = 2
        Me.tblNoCertificationTypesContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblNoCertificationTypesContainer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblNoCertificationTypesContainer.Size = New System.Drawing.Size(482, 356)
        Me.tblNoCertificationTypesContainer.TabIndex = 5
        '
        'lnkCertificationsTryAgain
        '
        Me.lnkCertificationsTryAgain.AutoSize = True
        Me.lnkCertificationsTryAgain.LinkArea = New System.Windows.Forms.LinkArea(5, 10)
        Me.lnkCertificationsTryAgain.Location = New System.Drawing.Point(6, 26)
        Me.lnkCertificationsTryAgain.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lnkCertificationsTryAgain.Name = "lnkCertificationsTryAgain"
        Me.lnkCertificationsTryAgain.Size = New System.Drawing.Size(170, 17)
        Me.lnkCertificationsTryAgain.TabIndex = 5
        Me.lnkCertificationsTryAgain.TabStop = True
        Me.lnkCertificationsTryAgain.Text = "Then click here to reload this tab."
        Me.lnkCertificationsTryAgain.UseCompatibleTextRendering = True
        Me.lnkCertificationsTryAgain.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lnkNoCertificationTypes
        '
        Me.lnkNoCertificationTypes.AutoSize = True
        Me.lnkNoCertificationTypes.LinkArea = New System.Windows.Forms.LinkArea(69, 11)
        Me.lnkNoCertificationTypes.Location = New System.Drawing.Point(6, 7)
        Me.lnkNoCertificationTypes.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lnkNoCertificationTypes.Name = "lnkNoCertificationTypes"
        Me.lnkNoCertificationTypes.Size = New System.Drawing.Size(396, 17)
        Me.lnkNoCertificationTypes.TabIndex = 4
        Me.lnkNoCertificationTypes.TabStop = True
        Me.lnkNoCertificationTypes.Text = "No Certification Types available. To add a Certification Type please click here."
        Me.lnkNoCertificationTypes.UseCompatibleTextRendering = True
        Me.lnkNoCertificationTypes.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'pgCEUs
        '
        Me.pgCEUs.BackColor = System.Drawing.Color.Transparent
        Me.pgCEUs.Controls.Add(Me.pnlCEUSplitContainer)
        Me.pgCEUs.Controls.Add(Me.tblNoCEUsContainer)
        Me.pgCEUs.Location = New System.Drawing.Point(4, 22)
        Me.pgCEUs.Name = "pgCEUs"
        Me.pgCEUs.Padding = New System.Windows.Forms.Padding(3)
        Me.pgCEUs.Size = New System.Drawing.Size(488, 362)
        Me.pgCEUs.TabIndex = 1
        Me.pgCEUs.Text = "CEUs"
        '
        'pnlCEUSplitContainer
        '
        Me.pnlCEUSplitContainer.BackColor = System.Drawing.SystemColors.Control
        Me.pnlCEUSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCEUSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.pnlCEUSplitContainer.IsSplitterFixed = True
        Me.pnlCEUSplitContainer.Location = New System.Drawing.Point(3, 3)
        Me.pnlCEUSplitContainer.Name = "pnlCEUSplitContainer"
        Me.pnlCEUSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'pnlCEUSplitContainer.Panel1
        '
        Me.pnlCEUSplitContainer.Panel1.Controls.Add(Me.pnlCEUFormControlButtons)
        Me.pnlCEUSplitContainer.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'pnlCEUSplitContainer.Panel2
        '
        Me.pnlCEUSplitContainer.Panel2.Controls.Add(Me.dgCEUCertificationActivities)
        Me.pnlCEUSplitContainer.Panel2.Controls.Add(Me.lblNoCEUCertificationActivitiesForClient)
        Me.pnlCEUSplitContainer.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCEUSplitContainer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlCEUSplitContainer.Size = New System.Drawing.Size(482, 356)
        Me.pnlCEUSplitContainer.SplitterDistance = 35
        Me.pnlCEUSplitContainer.TabIndex = 1
        '
        'pnlCEUFormControlButtons
        '
        Me.pnlCEUFormControlButtons.AutoSize = True
        Me.pnlCEUFormControlButtons.Controls.Add(Me.tblCEUsControls)
        Me.pnlCEUFormControlButtons.Location = New System.Drawing.Point(0, 0)
        Me.pnlCEUFormControlButtons.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.pnlCEUFormControlButtons.Name = "pnlCEUFormControlButtons"
        Me.pnlCEUFormControlButtons.Padding = New System.Windows.Forms.Padding(6, 3, 0, 0)
        Me.pnlCEUFormControlButtons.Size = New System.Drawing.Size(267, 29)
        Me.pnlCEUFormControlButtons.TabIndex = 2
        '
        'tblCEUsControls
        '
        Me.tblCEUsControls.AutoSize = True
        Me.tblCEUsControls.ColumnCount = 2
        Me.tblCEUsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCEUsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCEUsControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblCEUsControls.Controls.Add(Me.btnAddCEUCertificationActivity, 1, 0)
        Me.tblCEUsControls.Controls.Add(Me.lblCEUTabTitle, 0, 0)
        Me.tblCEUsControls.Location = New System.Drawing.Point(6, 3)
        Me.tblCEUsControls.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCEUsControls.Name = "tblCEUsControls"
        Me.tblCEUsControls.RowCount = 1
        Me.tblCEUsControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCEUsControls.Size = New System.Drawing.Size(155, 26)
        Me.tblCEUsControls.TabIndex = 1
        '
        'btnAddCEUCertificationActivity
        '
        Me.btnAddCEUCertificationActivity.AutoSize = True
        Me.btnAddCEUCertificationActivity.Location = New System.Drawing.Point(81, 0)
        Me.btnAddCEUCertificationActivity.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnAddCEUCertificationActivity.Name = "btnAddCEUCertificationActivity"
        Me.btnAddCEUCertificationActivity.Size = New System.Drawing.Size(74, 26)
        Me.btnAddCEUCertificationActivity.TabIndex = 4
        Me.btnAddCEUCertificationActivity.Text = "Add CEU"
        Me.btnAddCEUCertificationActivity.UseVisualStyleBackColor = True
        '
        'lblCEUTabTitle
        '
        Me.lblCEUTabTitle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCEUTabTitle.AutoSize = True
        Me.lblCEUTabTitle.Location = New System.Drawing.Point(0, 8)
        Me.lblCEUTabTitle.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblCEUTabTitle.Name = "lblCEUTabTitle"
        Me.lblCEUTabTitle.Size = New System.Drawing.Size(71, 13)
        Me.lblCEUTabTitle.TabIndex = 0
        Me.lblCEUTabTitle.Text = "Earned CEUs"
        '
        'dgCEUCertificationActivities
        '
        Me.dgCEUCertificationActivities.AllowUserToAddRows = False
        Me.dgCEUCertificationActivities.AllowUserToDeleteRows = False
        Me.dgCEUCertificationActivities.AllowUserToOrderColumns = True
        Me.dgCEUCertificationActivities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvCEUEdit, Me.dvgCEUDelete, Me.dgvCEUCECreditTypesColumn, Me.dgvCEUActivitySourcesColumn, Me.dgvCEUsColumn, Me.dgvCEUActivityDateColumn, Me.dgvCEUExpirationDate, Me.dgvCEUExpiredColumn})
        Me.dgCEUCertificationActivities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCEUCertificationActivities.Location = New System.Drawing.Point(0, 0)
        Me.dgCEUCertificationActivities.MultiSelect = False
        Me.dgCEUCertificationActivities.Name = "dgCEUCertificationActivities"
        Me.dgCEUCertificationActivities.ReadOnly = True
        Me.dgCEUCertificationActivities.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgCEUCertificationActivities.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCEUCertificationActivities.Size = New System.Drawing.Size(482, 317)
        Me.dgCEUCertificationActivities.TabIndex = 0
        '
        'dgvCEUEdit
        '
        Me.dgvCEUEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.dgvCEUEdit.HeaderText = ""
        Me.dgvCEUEdit.Name = "dgvCEUEdit"
        Me.dgvCEUEdit.ReadOnly = True
        Me.dgvCEUEdit.Text = "edit"
        Me.dgvCEUEdit.UseColumnTextForLinkValue = True
        Me.dgvCEUEdit.VisitedLinkColor = System.Drawing.Color.Blue
        Me.dgvCEUEdit.Width = 5
        '
        'dvgCEUDelete
        '
        Me.dvgCEUDelete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        Me.dvgCEUDelete.HeaderText = ""
        Me.dvgCEUDelete.Name = "dvgCEUDelete"
        Me.dvgCEUDelete.ReadOnly = True
        Me.dvgCEUDelete.Text = "delete"
        Me.dvgCEUDelete.UseColumnTextForLinkValue = True
        Me.dvgCEUDelete.VisitedLinkColor = System.Drawing.Color.Blue
        Me.dvgCEUDelete.Width = 5
        '
        'dgvCEUCECreditTypesColumn
        '
        Me.dgvCEUCECreditTypesColumn.DataPropertyName = "CECreditTypeID"
        DataGridViewCellStyle14.NullValue = "(Missing)"
        Me.dgvCEUCECreditTypesColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvCEUCECreditTypesColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.dgvCEUCECreditTypesColumn.HeaderText = "CEU Type"
        Me.dgvCEUCECreditTypesColumn.Name = "dgvCEUCECreditTypesColumn"
        Me.dgvCEUCECreditTypesColumn.ReadOnly = True
        Me.dgvCEUCECreditTypesColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvCEUCECreditTypesColumn.Width = 86
        '
        'dgvCEUActivitySourcesColumn
        '
        Me.dgvCEUActivitySourcesColumn.DataPropertyName = "CertificationActivitySourceID"
        DataGridViewCellStyle15.NullValue = "(not set)"
        Me.dgvCEUActivitySourcesColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvCEUActivitySourcesColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.dgvCEUActivitySourcesColumn.HeaderText = "Source"
        Me.dgvCEUActivitySourcesColumn.Name = "dgvCEUActivitySourcesColumn"
        Me.dgvCEUActivitySourcesColumn.ReadOnly = True
        Me.dgvCEUActivitySourcesColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvCEUActivitySourcesColumn.Width = 66
        '
        'dgvCEUsColumn
        '
        Me.dgvCEUsColumn.DataPropertyName = "CEUs"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = "0"
        Me.dgvCEUsColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvCEUsColumn.HeaderText = "CEUs"
        Me.dgvCEUsColumn.Name = "dgvCEUsColumn"
        Me.dgvCEUsColumn.ReadOnly = True
        '
        'dgvCEUActivityDateColumn
        '
        Me.dgvCEUActivityDateColumn.DataPropertyName = "ActivityDate"
        DataGridViewCellStyle17.Format = "d"
        Me.dgvCEUActivityDateColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvCEUActivityDateColumn.HeaderText = "Date CEU Earned"
        Me.dgvCEUActivityDateColumn.Name = "dgvCEUActivityDateColumn"
        Me.dgvCEUActivityDateColumn.ReadOnly = True
        Me.dgvCEUActivityDateColumn.Width = 117
        '
        'dgvCEUExpirationDate
        '
        Me.dgvCEUExpirationDate.DataPropertyName = "ExpirationDate"
        DataGridViewCellStyle18.Format = "d"
        Me.dgvCEUExpirationDate.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvCEUExpirationDate.HeaderText = "Expiration"
        Me.dgvCEUExpirationDate.Name = "dgvCEUExpirationDate"
        Me.dgvCEUExpirationDate.ReadOnly = True
        Me.dgvCEUExpirationDate.Width = 78
        '
        'dgvCEUExpiredColumn
        '
        Me.dgvCEUExpiredColumn.DataPropertyName = "Expired"
        Me.dgvCEUExpiredColumn.HeaderText = "Expired"
        Me.dgvCEUExpiredColumn.Name = "dgvCEUExpiredColumn"
        Me.dgvCEUExpiredColumn.ReadOnly = True
        Me.dgvCEUExpiredColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvCEUExpiredColumn.Width = 67
        '
        'lblNoCEUCertificationActivitiesForClient
        '
        Me.lblNoCEUCertificationActivitiesForClient.AutoSize = True
        Me.lblNoCEUCertificationActivitiesForClient.Location = New System.Drawing.Point(6, 3)
        Me.lblNoCEUCertificationActivitiesForClient.Name = "lblNoCEUCertificationActivitiesForClient"
        Me.lblNoCEUCertificationActivitiesForClient.Size = New System.Drawing.Size(51, 13)
        Me.lblNoCEUCertificationActivitiesForClient.TabIndex = 1
        Me.lblNoCEUCertificationActivitiesForClient.Text = "No CEUs"
        '
        'tblNoCEUsContainer
        '
        Me.tblNoCEUsContainer.ColumnCount = 1
        Me.tblNoCEUsContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblNoCEUsContainer.Controls.Add(Me.lnkNoCECreditTypes, 0, 0)
        Me.tblNoCEUsContainer.Controls.Add(Me.lnkCEUTryAgain, 0, 1)
        Me.tblNoCEUsContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblNoCEUsContainer.Location = New System.Drawing.Point(3, 3)
        Me.tblNoCEUsContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.tblNoCEUsContainer.Name = "tblNoCEUsContainer"
        Me.tblNoCEUsContainer.Padding = New System.Windows.Forms.Padding(6)
        Me.tblNoCEUsContainer.RowCount = 2
        Me.tblNoCEUsContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblNoCEUsContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblNoCEUsContainer.Size = New System.Drawing.Size(482, 356)
        Me.tblNoCEUsContainer.TabIndex = 7
        '
        'lnkNoCECreditTypes
        '
        Me.lnkNoCECreditTypes.AutoSize = True
        Me.lnkNoCECreditTypes.LinkArea = New System.Windows.Forms.LinkArea(61, 10)
        Me.lnkNoCECreditTypes.Location = New System.Drawing.Point(6, 7)
        Me.lnkNoCECreditTypes.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lnkNoCECreditTypes.Name = "lnkNoCECreditTypes"
        Me.lnkNoCECreditTypes.Size = New System.Drawing.Size(349, 17)
        Me.lnkNoCECreditTypes.TabIndex = 5
        Me.lnkNoCECreditTypes.TabStop = True
        Me.lnkNoCECreditTypes.Text = "No CEU Types available. To add a CE Credit Type please click here."
        Me.lnkNoCECreditTypes.UseCompatibleTextRendering = True
        Me.lnkNoCECreditTypes.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lnkCEUTryAgain
        '
        Me.lnkCEUTryAgain.AutoSize = True
        Me.lnkCEUTryAgain.LinkArea = New System.Windows.Forms.LinkArea(5, 10)
        Me.lnkCEUTryAgain.Location = New System.Drawing.Point(6, 26)
        Me.lnkCEUTryAgain.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lnkCEUTryAgain.Name = "lnkCEUTryAgain"
        Me.lnkCEUTryAgain.Size = New System.Drawing.Size(170, 17)
        Me.lnkCEUTryAgain.TabIndex = 6
        Me.lnkCEUTryAgain.TabStop = True
        Me.lnkCEUTryAgain.Text = "Then click here to reload this tab."
        Me.lnkCEUTryAgain.UseCompatibleTextRendering = True
        Me.lnkCEUTryAgain.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(125, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 23)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Delete"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(64, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "New"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblLoading
        '
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(9, 6)
        Me.lblLoading.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(54, 13)
        Me.lblLoading.TabIndex = 2
        Me.lblLoading.Text = "Loading..."
        '
        'pnlLoading
        '
        Me.pnlLoading.Controls.Add(Me.lblLoading)
        Me.pnlLoading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoading.Location = New System.Drawing.Point(0, 0)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.pnlLoading.Size = New System.Drawing.Size(496, 388)
        Me.pnlLoading.TabIndex = 3
        '
        'dvgCertificaitonRequirementCECreditType
        '
        Me.dvgCertificaitonRequirementCECreditType.DataPropertyName = "CECreditTypeID"
        DataGridViewCellStyle6.NullValue = "(Missing)"
        Me.dvgCertificaitonRequirementCECreditType.DefaultCellStyle = DataGridViewCellStyle6
        Me.dvgCertificaitonRequirementCECreditType.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.dvgCertificaitonRequirementCECreditType.HeaderText = "CEU Type"
        Me.dvgCertificaitonRequirementCECreditType.Name = "dvgCertificaitonRequirementCECreditType"
        Me.dvgCertificaitonRequirementCECreditType.ReadOnly = True
        Me.dvgCertificaitonRequirementCECreditType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dvgCertificaitonRequirementCECreditType.Width = 84
        '
        'dvgCertificaitonRequirementCEUsRequired
        '
        Me.dvgCertificaitonRequirementCEUsRequired.DataPropertyName = "NumberOfUnitsRequired"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = "0"
        Me.dvgCertificaitonRequirementCEUsRequired.DefaultCellStyle = DataGridViewCellStyle7
        Me.dvgCertificaitonRequirementCEUsRequired.HeaderText = "CEU Requirement"
        Me.dvgCertificaitonRequirementCEUsRequired.Name = "dvgCertificaitonRequirementCEUsRequired"
        Me.dvgCertificaitonRequirementCEUsRequired.ReadOnly = True
        Me.dvgCertificaitonRequirementCEUsRequired.Width = 110
        '
        'dvgCertificaitonRequirementCEUsEarned
        '
        Me.dvgCertificaitonRequirementCEUsEarned.DataPropertyName = "NumberOfUnitsEarned"
        DataGridViewCellStyle9.Format = "N2"
        Me.dvgCertificaitonRequirementCEUsEarned.DefaultCellStyle = DataGridViewCellStyle9
        Me.dvgCertificaitonRequirementCEUsEarned.HeaderText = "CEUs Earned"
        Me.dvgCertificaitonRequirementCEUsEarned.Name = "dvgCertificaitonRequirementCEUsEarned"
        Me.dvgCertificaitonRequirementCEUsEarned.ReadOnly = True
        Me.dvgCertificaitonRequirementCEUsEarned.Width = 106
        '
        'dvgCertificaitonRequirementCEUsRemaining
        '
        Me.dvgCertificaitonRequirementCEUsRemaining.DataPropertyName = "NumberOfUnitsRemaining"
        DataGridViewCellStyle10.Format = "N2"
        Me.dvgCertificaitonRequirementCEUsRemaining.DefaultCellStyle = DataGridViewCellStyle10
        Me.dvgCertificaitonRequirementCEUsRemaining.HeaderText = "CEUs Still Needed"
        Me.dvgCertificaitonRequirementCEUsRemaining.Name = "dvgCertificaitonRequirementCEUsRemaining"
        Me.dvgCertificaitonRequirementCEUsRemaining.ReadOnly = True
        Me.dvgCertificaitonRequirementCEUsRemaining.Width = 122
        '
        'dvgCertificationRequirementNumberCEUsWhenCertificationExpires
        '
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.DataPropertyName = "NumberOfUnitsEarnedWhenCertificationExpires"
        DataGridViewCellStyle11.Format = "N2"
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.DefaultCellStyle = DataGridViewCellStyle11
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.HeaderText = "CEUs When Certfication Expires"
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.Name = "dvgCertificationRequirementNumberCEUsWhenCertificationExpires"
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.ReadOnly = True
        Me.dvgCertificationRequirementNumberCEUsWhenCertificationExpires.ToolTipText = "The number of CEUs that are not expired when the Certificatin expires"
        '
        'dvgCertificationRequirementNumberCEUsRemainCertificationExpires
        '
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.DataPropertyName = "NumberOfUnitsRemainingWhenCertificationExpires"
        DataGridViewCellStyle12.Format = "N2"
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.DefaultCellStyle = DataGridViewCellStyle12
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.HeaderText = "CEUs Needed When Certification Expires"
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.Name = "dvgCertificationRequirementNumberCEUsRemainCertificationExpires"
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.ReadOnly = True
        Me.dvgCertificationRequirementNumberCEUsRemainCertificationExpires.ToolTipText = "The number of CEUs needed when the Certification expires"
        '
        'lblCertificationsDisabledOverlay
        '
        Me.lblCertificationsDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCertificationsDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblCertificationsDisabledOverlay.Name = "lblCertificationsDisabledOverlay"
        Me.lblCertificationsDisabledOverlay.Size = New System.Drawing.Size(500, 448)
        Me.lblCertificationsDisabledOverlay.TabIndex = 51
        Me.lblCertificationsDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" & _
    "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100."
        Me.lblCertificationsDisabledOverlay.Visible = False
        Me.lblCertificationsDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        '
        'frmProfilesMainCertificationActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(496, 388)
        Me.Controls.Add(Me.lblCertificationsDisabledOverlay)
        Me.Controls.Add(Me.tabsCertification)
        Me.Controls.Add(Me.pnlLoading)
        Me.Name = "frmProfilesMainCertificationActivity"
        Me.Text = "Certifications"
        Me.tabsCertification.ResumeLayout(False)
        Me.pgCertifications.ResumeLayout(False)
        Me.pnlCertificationsMainSplitContainer.Panel1.ResumeLayout(False)
        Me.pnlCertificationsMainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.pnlCertificationsMainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCertificationsMainSplitContainer.ResumeLayout(False)
        Me.pnlCertificationsSplitContainer.Panel1.ResumeLayout(False)
        Me.pnlCertificationsSplitContainer.Panel1.PerformLayout()
        Me.pnlCertificationsSplitContainer.Panel2.ResumeLayout(False)
        Me.pnlCertificationsSplitContainer.Panel2.PerformLayout()
        CType(Me.pnlCertificationsSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCertificationsSplitContainer.ResumeLayout(False)
        Me.pnlCertificationsControls.ResumeLayout(False)
        Me.pnlCertificationsControls.PerformLayout()
        Me.tblCertificationsControls.ResumeLayout(False)
        Me.tblCertificationsControls.PerformLayout()
        CType(Me.dgProfileCertifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCertificationRequirementsSplitContainer.Panel1.ResumeLayout(False)
        Me.pnlCertificationRequirementsSplitContainer.Panel1.PerformLayout()
        Me.pnlCertificationRequirementsSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.pnlCertificationRequirementsSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCertificationRequirementsSplitContainer.ResumeLayout(False)
        Me.pnlCertificationRequirementsTop.ResumeLayout(False)
        Me.pnlCertificationRequirementsTop.PerformLayout()
        CType(Me.dgCertificationRequirements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblNoCertificationTypesContainer.ResumeLayout(False)
        Me.tblNoCertificationTypesContainer.PerformLayout()
        Me.pgCEUs.ResumeLayout(False)
        Me.pnlCEUSplitContainer.Panel1.ResumeLayout(False)
        Me.pnlCEUSplitContainer.Panel1.PerformLayout()
        Me.pnlCEUSplitContainer.Panel2.ResumeLayout(False)
        Me.pnlCEUSplitContainer.Panel2.PerformLayout()
        CType(Me.pnlCEUSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCEUSplitContainer.ResumeLayout(False)
        Me.pnlCEUFormControlButtons.ResumeLayout(False)
        Me.pnlCEUFormControlButtons.PerformLayout()
        Me.tblCEUsControls.ResumeLayout(False)
        Me.tblCEUsControls.PerformLayout()
        CType(Me.dgCEUCertificationActivities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblNoCEUsContainer.ResumeLayout(False)
        Me.tblNoCEUsContainer.PerformLayout()
        Me.pnlLoading.ResumeLayout(False)
        Me.pnlLoading.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
