Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Globalization
Imports Belbenix.WC_Rules
Imports TelviTo
Imports WC_Comm
Imports WC_Comm.WC_Components
Imports WC_Comm.WC_Components.WC_Grids
Imports Xceed.Grid
Imports Xceed.Grid.Data
Imports Xceed.Grid.Printing
Imports Xceed.Grid.Serialization
Imports Xceed.Grid.Behaviors
Imports Xceed.Grid.DataCard
Imports Xceed.Editors
Imports Xceed.Grid.Editors
Imports WC_Comm.WC_Data.WC_Data_Utility
Imports Xceed.Ftp

Partial Public Class frmProfilesBrowser
  Inherits WC_WindowsForm

  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponentPart3()
    '
    'chkProfileMustBeMainContactOfAMember
    '
    Me.chkProfileMustBeMainContactOfAMember.TabIndex = 2
    Me.chkProfileMustBeMainContactOfAMember.Text = "Profiles MUST be the main contact of a member"
    Me.chkProfileMustBeMainContactOfAMember.UseVisualStyleBackColor = True
    '
    'chkProfileMustNOTBeRelatedToAMember
    '
    Me.chkProfileMustNOTBeRelatedToAMember.AutoSize = True
    Me.chkProfileMustNOTBeRelatedToAMember.Location = New System.Drawing.Point(14, 123)
    Me.chkProfileMustNOTBeRelatedToAMember.Name = "chkProfileMustNOTBeRelatedToAMember"
    Me.chkProfileMustNOTBeRelatedToAMember.Size = New System.Drawing.Size(309, 17)
    Me.chkProfileMustNOTBeRelatedToAMember.TabIndex = 1
    Me.chkProfileMustNOTBeRelatedToAMember.Text = "Profiles MUST NOT have a primary relationship to a member"
    Me.chkProfileMustNOTBeRelatedToAMember.UseVisualStyleBackColor = True
    '
    'chkProfileMustBeRelatedToAMember
    '
    Me.chkProfileMustBeRelatedToAMember.AutoSize = True
    Me.chkProfileMustBeRelatedToAMember.Location = New System.Drawing.Point(14, 99)
    Me.chkProfileMustBeRelatedToAMember.Name = "chkProfileMustBeRelatedToAMember"
    Me.chkProfileMustBeRelatedToAMember.Size = New System.Drawing.Size(283, 17)
    Me.chkProfileMustBeRelatedToAMember.TabIndex = 0
    Me.chkProfileMustBeRelatedToAMember.Text = "Profiles MUST have a primary relationship to a member"
    Me.chkProfileMustBeRelatedToAMember.UseVisualStyleBackColor = True
    '
    'TabPage10
    '
    Me.TabPage10.Controls.Add(Me.Label29)
    Me.TabPage10.Controls.Add(Me.chkIncludeRelatedProfiles)
    Me.TabPage10.Controls.Add(Me.cmdClearRelatedProfiles)
    Me.TabPage10.Controls.Add(Me.Label28)
    Me.TabPage10.Controls.Add(Me.cmdAddRelatedProfiles)
    Me.TabPage10.Controls.Add(Me.dgRelatedProfiles)
    Me.TabPage10.Location = New System.Drawing.Point(4, 22)
    Me.TabPage10.Name = "TabPage10"
    Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage10.Size = New System.Drawing.Size(724, 259)
    Me.TabPage10.TabIndex = 0
    Me.TabPage10.Text = "Advanced Related Profile Criteria"
    Me.TabPage10.UseVisualStyleBackColor = True
    '
    'Label29
    '
    Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label29.AutoSize = True
    Me.Label29.Location = New System.Drawing.Point(366, 238)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(352, 14)
    Me.Label29.TabIndex = 9
    Me.Label29.Text = "NOTE:  clearing all search criteria will not clear this grid"
    '
    'chkIncludeRelatedProfiles
    '
    Me.chkIncludeRelatedProfiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.chkIncludeRelatedProfiles.AutoSize = True
    Me.chkIncludeRelatedProfiles.Location = New System.Drawing.Point(9, 238)
    Me.chkIncludeRelatedProfiles.Name = "chkIncludeRelatedProfiles"
    Me.chkIncludeRelatedProfiles.Size = New System.Drawing.Size(237, 17)
    Me.chkIncludeRelatedProfiles.TabIndex = 8
    Me.chkIncludeRelatedProfiles.Text = "Include the above list of profiles in the results"
    Me.chkIncludeRelatedProfiles.UseVisualStyleBackColor = True
    '
    'cmdClearRelatedProfiles
    '
    Me.cmdClearRelatedProfiles.Location = New System.Drawing.Point(299, 29)
    Me.cmdClearRelatedProfiles.Name = "cmdClearRelatedProfiles"
    Me.cmdClearRelatedProfiles.Size = New System.Drawing.Size(75, 23)
    Me.cmdClearRelatedProfiles.TabIndex = 7
    Me.cmdClearRelatedProfiles.Text = "Clear"
    Me.cmdClearRelatedProfiles.UseVisualStyleBackColor = True
    '
    'Label28
    '
    Me.Label28.AutoSize = True
    Me.Label28.Location = New System.Drawing.Point(6, 10)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(421, 14)
    Me.Label28.TabIndex = 4
    Me.Label28.Text = "Profiles must have a primary relationship to the following profiles:"
    '
    'cmdAddRelatedProfiles
    '
    Me.cmdAddRelatedProfiles.Location = New System.Drawing.Point(6, 29)
    Me.cmdAddRelatedProfiles.Name = "cmdAddRelatedProfiles"
    Me.cmdAddRelatedProfiles.Size = New System.Drawing.Size(287, 23)
    Me.cmdAddRelatedProfiles.TabIndex = 6
    Me.cmdAddRelatedProfiles.Text = "Add Selected Profiles From Preview Grid"
    Me.cmdAddRelatedProfiles.UseVisualStyleBackColor = True
    '
    'dgRelatedProfiles
    '
    Me.dgRelatedProfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgRelatedProfiles.Columns.Add(Me.colProfileId1)
    Me.dgRelatedProfiles.Columns.Add(Me.colASF1)
    Me.dgRelatedProfiles.DataMember = "Profile"
    Me.dgRelatedProfiles.DataRowTemplate = Me.dataRowTemplate3
    Me.dgRelatedProfiles.DataSource = Me.DsProfileLookup1
    Me.dgRelatedProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow3)
    Me.dgRelatedProfiles.Location = New System.Drawing.Point(5, 53)
    Me.dgRelatedProfiles.Name = "dgRelatedProfiles"
    Me.dgRelatedProfiles.ReadOnly = True
    Me.dgRelatedProfiles.Size = New System.Drawing.Size(716, 96)
    Me.dgRelatedProfiles.TabIndex = 5
    Me.dgRelatedProfiles.ValueMember = ""
    '
    'colProfileId1
    '
    Me.colProfileId1.HorizontalAlignment = Xceed.Grid.HorizontalAlignment.Left
    Me.colProfileId1.Title = "ProfileId"
    Me.colProfileId1.VisibleIndex = 0
    Me.colProfileId1.Width = 108
    Me.colProfileId1.Initialize("ProfileId")
    '
    'colASF1
    '
    Me.colASF1.Title = "Profile Name"
    Me.colASF1.VisibleIndex = 1
    Me.colASF1.Width = 577
    Me.colASF1.Initialize("ASF")
    '
    'dataRowTemplate3
    '
    Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ProfileId)
    Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ASF)
    Me.celldataRowTemplate3ProfileId.Initialize("ProfileId")
    Me.celldataRowTemplate3ASF.Initialize("ASF")
    '
    'DsProfileLookup1
    '
    Me.DsProfileLookup1.DataSetName = "dsProfileLookup"
    Me.DsProfileLookup1.EnforceConstraints = False
    Me.DsProfileLookup1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'ColumnManagerRow3
    '
    Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileId)
    Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ASF)
    Me.cellColumnManagerRow3ProfileId.Initialize("ProfileId")
    Me.cellColumnManagerRow3ASF.Initialize("ASF")
    '
    'TabPage11
    '
    Me.TabPage11.Controls.Add(Me.ddIncludeProfileWithRelationRole)
    Me.TabPage11.Controls.Add(Me.lblIncludeProfileWithRelationRole)
    Me.TabPage11.Controls.Add(Me.ddIncludeProfileWithRelationType)
    Me.TabPage11.Controls.Add(Me.lblIncludeProfileWithRelationType)
    Me.TabPage11.Controls.Add(Me.chkIncludeMainContacts)
    Me.TabPage11.Controls.Add(Me.chkIncludeReceivesCommunication)
    Me.TabPage11.Controls.Add(Me.chkIncludePrimaryRelatedProfiles)
    Me.TabPage11.Location = New System.Drawing.Point(4, 22)
    Me.TabPage11.Name = "TabPage11"
    Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage11.Size = New System.Drawing.Size(724, 259)
    Me.TabPage11.TabIndex = 1
    Me.TabPage11.Text = "Add Related Profiles to Results"
    Me.TabPage11.UseVisualStyleBackColor = True
    Me.TabPage11.AutoScroll = True
    '
    'ddIncludeProfileWithRelationRole
    '
    Me.ddIncludeProfileWithRelationRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddIncludeProfileWithRelationRole.FormattingEnabled = True
    Me.ddIncludeProfileWithRelationRole.Location = New System.Drawing.Point(3, 170)
    Me.ddIncludeProfileWithRelationRole.Name = "ddIncludeProfileWithRelationRole"
    Me.ddIncludeProfileWithRelationRole.Size = New System.Drawing.Size(200, 22)
    Me.ddIncludeProfileWithRelationRole.TabIndex = 6
    '
    'lblIncludeProfileWithRelationRole
    '
    Me.lblIncludeProfileWithRelationRole.AutoSize = True
    Me.lblIncludeProfileWithRelationRole.Location = New System.Drawing.Point(1, 152)
    Me.lblIncludeProfileWithRelationRole.Name = "lblIncludeProfileWithRelationRole"
    Me.lblIncludeProfileWithRelationRole.Size = New System.Drawing.Size(153, 14)
    Me.lblIncludeProfileWithRelationRole.TabIndex = 5
    Me.lblIncludeProfileWithRelationRole.Text = "Include (add) profile related to the searched-for profiles by the selected Role:"
    '
    'ddIncludeProfileWithRelationType
    '
    Me.ddIncludeProfileWithRelationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddIncludeProfileWithRelationType.FormattingEnabled = True
    Me.ddIncludeProfileWithRelationType.Location = New System.Drawing.Point(3, 120)
    Me.ddIncludeProfileWithRelationType.Name = "ddIncludeProfileWithRelationType"
    Me.ddIncludeProfileWithRelationType.Size = New System.Drawing.Size(200, 22)
    Me.ddIncludeProfileWithRelationType.TabIndex = 4
    '
    'lblIncludeProfileWithRelationType
    '
    Me.lblIncludeProfileWithRelationType.AutoSize = True
    Me.lblIncludeProfileWithRelationType.Location = New System.Drawing.Point(1, 102)
    Me.lblIncludeProfileWithRelationType.Name = "lblIncludeProfileWithRelationType"
    Me.lblIncludeProfileWithRelationType.Size = New System.Drawing.Size(153, 14)
    Me.lblIncludeProfileWithRelationType.TabIndex = 3
    Me.lblIncludeProfileWithRelationType.Text = "Include (add) profile related to the searched-for profiles by the selected Relatio" & _
    "n Type:"
    '
    'chkIncludeMainContacts
    '
    Me.chkIncludeMainContacts.AutoSize = True
    Me.chkIncludeMainContacts.Location = New System.Drawing.Point(3, 15)
    Me.chkIncludeMainContacts.Name = "chkIncludeMainContacts"
    Me.chkIncludeMainContacts.Size = New System.Drawing.Size(432, 17)
    Me.chkIncludeMainContacts.TabIndex = 2
    Me.chkIncludeMainContacts.Text = "Include profiles flagged as the main contacts of any profiles that meet the given" & _
    " criteria"
    Me.chkIncludeMainContacts.UseVisualStyleBackColor = True
    '
    'chkIncludeReceivesCommunication
    '
    Me.chkIncludeReceivesCommunication.AutoSize = True
    Me.chkIncludeReceivesCommunication.Location = New System.Drawing.Point(3, 39)
    Me.chkIncludeReceivesCommunication.Name = "chkIncludeReceivesCommunication"
    Me.chkIncludeReceivesCommunication.Size = New System.Drawing.Size(541, 30)
    Me.chkIncludeReceivesCommunication.TabIndex = 1
    Me.chkIncludeReceivesCommunication.Text = "Include profiles that are flagged to receive communication on behalf of any profil" & _
    "es " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that meet the given criteria"
    Me.chkIncludeReceivesCommunication.UseVisualStyleBackColor = True
    Me.chkIncludeReceivesCommunication.CheckAlign = System.Drawing.ContentAlignment.TopLeft
    '
    'chkIncludePrimaryRelatedProfiles
    '
    Me.chkIncludePrimaryRelatedProfiles.AutoSize = True
    Me.chkIncludePrimaryRelatedProfiles.Location = New System.Drawing.Point(3, 74)
    Me.chkIncludePrimaryRelatedProfiles.Name = "chkIncludePrimaryRelatedProfiles"
    Me.chkIncludePrimaryRelatedProfiles.Size = New System.Drawing.Size(452, 17)
    Me.chkIncludePrimaryRelatedProfiles.TabIndex = 0
    Me.chkIncludePrimaryRelatedProfiles.Text = "Include profiles that have a primary relationship with any profiles that meet the " & _
    "given criteria"
    Me.chkIncludePrimaryRelatedProfiles.UseVisualStyleBackColor = True
    '
    'TabPage6
    '
    Me.TabPage6.Controls.Add(Me.cmdCancel)
    Me.TabPage6.Controls.Add(Me.cmdSaveDataView)
    Me.TabPage6.Controls.Add(Me.lblDataViewDescr)
    Me.TabPage6.Controls.Add(Me.txtDataViewDescr)
    Me.TabPage6.Controls.Add(Me.cmdSetCurrentDataSetAsDataView)
    Me.TabPage6.Controls.Add(Me.cmdDeleteDataView)
    Me.TabPage6.Controls.Add(Me.cmdRun)
    Me.TabPage6.Controls.Add(Me.Label8)
    Me.TabPage6.Controls.Add(Me.ddDataViews)
    Me.TabPage6.Location = New System.Drawing.Point(4, 40)
    Me.TabPage6.Name = "TabPage6"
    Me.TabPage6.Size = New System.Drawing.Size(738, 210)
    Me.TabPage6.TabIndex = 5
    Me.TabPage6.Text = "My Data Views"
    Me.TabPage6.UseVisualStyleBackColor = True
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(640, 80)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(64, 23)
    Me.cmdCancel.TabIndex = 9
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.Visible = False
    '
    'cmdSaveDataView
    '
    Me.cmdSaveDataView.Location = New System.Drawing.Point(576, 80)
    Me.cmdSaveDataView.Name = "cmdSaveDataView"
    Me.cmdSaveDataView.Size = New System.Drawing.Size(64, 23)
    Me.cmdSaveDataView.TabIndex = 8
    Me.cmdSaveDataView.Text = "Save"
    Me.cmdSaveDataView.Visible = False
    '
    'lblDataViewDescr
    '
    Me.lblDataViewDescr.AutoSize = True
    Me.lblDataViewDescr.Location = New System.Drawing.Point(16, 62)
    Me.lblDataViewDescr.Name = "lblDataViewDescr"
    Me.lblDataViewDescr.Size = New System.Drawing.Size(145, 14)
    Me.lblDataViewDescr.TabIndex = 7
    Me.lblDataViewDescr.Text = "Data View Description"
    Me.lblDataViewDescr.Visible = False
    '
    'txtDataViewDescr
    '
    Me.txtDataViewDescr.Location = New System.Drawing.Point(16, 80)
    Me.txtDataViewDescr.MaxLength = 254
    Me.txtDataViewDescr.Name = "txtDataViewDescr"
    Me.txtDataViewDescr.Size = New System.Drawing.Size(560, 22)
    Me.txtDataViewDescr.TabIndex = 6
    Me.txtDataViewDescr.Visible = False
    '
    'cmdSetCurrentDataSetAsDataView
    '
    Me.cmdSetCurrentDataSetAsDataView.Location = New System.Drawing.Point(16, 144)
    Me.cmdSetCurrentDataSetAsDataView.Name = "cmdSetCurrentDataSetAsDataView"
    Me.cmdSetCurrentDataSetAsDataView.Size = New System.Drawing.Size(280, 23)
    Me.cmdSetCurrentDataSetAsDataView.TabIndex = 4
    Me.cmdSetCurrentDataSetAsDataView.Text = "Save Current Data Set as a Data View"
    '
    'cmdDeleteDataView
    '
    Me.cmdDeleteDataView.Location = New System.Drawing.Point(304, 144)
    Me.cmdDeleteDataView.Name = "cmdDeleteDataView"
    Me.cmdDeleteDataView.Size = New System.Drawing.Size(280, 23)
    Me.cmdDeleteDataView.TabIndex = 3
    Me.cmdDeleteDataView.Text = "Delete Selected Data View"
    '
    'cmdRun
    '
    Me.cmdRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdRun.Location = New System.Drawing.Point(576, 32)
    Me.cmdRun.Name = "cmdRun"
    Me.cmdRun.Size = New System.Drawing.Size(128, 23)
    Me.cmdRun.TabIndex = 2
    Me.cmdRun.Text = "Run Data View"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(16, 12)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(125, 14)
    Me.Label8.TabIndex = 1
    Me.Label8.Text = "Select a Data View"
    '
    'ddDataViews
    '
    Me.ddDataViews.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ddDataViews.DataSource = Me.DsDataView1
    Me.ddDataViews.DisplayMember = "DataView.Descr"
    Me.ddDataViews.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddDataViews.FormattingEnabled = True
    Me.ddDataViews.Location = New System.Drawing.Point(16, 32)
    Me.ddDataViews.Name = "ddDataViews"
    Me.ddDataViews.Size = New System.Drawing.Size(560, 22)
    Me.ddDataViews.TabIndex = 0
    Me.ddDataViews.ValueMember = "DataView.DataViewID"
    '
    'DsDataView1
    '
    Me.DsDataView1.DataSetName = "dsDataView"
    Me.DsDataView1.EnforceConstraints = False
    Me.DsDataView1.Locale = New System.Globalization.CultureInfo("en-US")
    Me.DsDataView1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    '
    'TabPage7
    '
    Me.TabPage7.Controls.Add(Me.Label10)
    Me.TabPage7.Controls.Add(Me.cmdDefinedProfileSelect)
    Me.TabPage7.Controls.Add(Me.ddDefinedProfileSelect)
    Me.TabPage7.Location = New System.Drawing.Point(4, 40)
    Me.TabPage7.Name = "TabPage7"
    Me.TabPage7.Size = New System.Drawing.Size(738, 210)
    Me.TabPage7.TabIndex = 6
    Me.TabPage7.Text = "Common Data Views"
    Me.TabPage7.UseVisualStyleBackColor = True
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(16, 12)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(125, 14)
    Me.Label10.TabIndex = 8
    Me.Label10.Text = "Select a Data View"
    '
    'cmdDefinedProfileSelect
    '
    Me.cmdDefinedProfileSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdDefinedProfileSelect.Location = New System.Drawing.Point(576, 32)
    Me.cmdDefinedProfileSelect.Name = "cmdDefinedProfileSelect"
    Me.cmdDefinedProfileSelect.Size = New System.Drawing.Size(128, 23)
    Me.cmdDefinedProfileSelect.TabIndex = 7
    Me.cmdDefinedProfileSelect.Text = "Run Data View"
    '
    'ddDefinedProfileSelect
    '
    Me.ddDefinedProfileSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ddDefinedProfileSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddDefinedProfileSelect.FormattingEnabled = True
    Me.ddDefinedProfileSelect.Items.AddRange(New Object() {"All Members", _
            "All Members and Main Profiles", _
            "All Members and Profiles Who Receive Communication", _
            "All Members and Primary Relations", _
            "All Profiles with Unpaid Invoices", _
            "All Profiles with Invoices 30 Days Past Due", _
            "All Profiles with Invoices 60 Days Past Due", _
            "All Profiles with Invoices 90 Days Past", _
            "All Profiles with Invoices 120+ Days Past Due", _
            "All Profiles with an Invoice DUE in the Next 7 Days", _
            "All Profiles with an Invoice DUE in the Next 14 Days", _
            "All Profiles with an Invoice DUE in the Next 30 Days", _
            "All Profiles with an Invoice DUE in the Next 60 Days", _
            "All Organizations", _
            "All Individuals", _
            "All Prospects", _
            "All My Prospects"})
    Me.ddDefinedProfileSelect.Location = New System.Drawing.Point(16, 32)
    Me.ddDefinedProfileSelect.Name = "ddDefinedProfileSelect"
    Me.ddDefinedProfileSelect.Size = New System.Drawing.Size(560, 22)
    Me.ddDefinedProfileSelect.TabIndex = 6
    '
    'tpCapWiz
    '
    Me.tpCapWiz.Controls.Add(Me.ddCapWizExpression)
    Me.tpCapWiz.Controls.Add(Me.cmdCapWizRemove)
    Me.tpCapWiz.Controls.Add(Me.cmdCapWizAdd)
    Me.tpCapWiz.Controls.Add(Me.dgCapWizCriteria)
    Me.tpCapWiz.Controls.Add(Me.ddCapWizValues)
    Me.tpCapWiz.Controls.Add(Me.Label30)
    Me.tpCapWiz.Controls.Add(Me.ddCapWizFields)
    Me.tpCapWiz.Location = New System.Drawing.Point(4, 40)
    Me.tpCapWiz.Name = "tpCapWiz"
    Me.tpCapWiz.Size = New System.Drawing.Size(738, 210)
    Me.tpCapWiz.TabIndex = 9
    Me.tpCapWiz.Text = "CapWiz"
    Me.tpCapWiz.UseVisualStyleBackColor = True
    '
    'ddCapWizExpression
    '
    Me.ddCapWizExpression.CausesValidation = False
    Me.ddCapWizExpression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddCapWizExpression.FormattingEnabled = True
    Me.ddCapWizExpression.Items.AddRange(New Object() {"Equals", "Not Equal To", "Starts With", "Contains", "Does Not Contain"})
    Me.ddCapWizExpression.Location = New System.Drawing.Point(224, 28)
    Me.ddCapWizExpression.Name = "ddCapWizExpression"
    Me.ddCapWizExpression.Size = New System.Drawing.Size(161, 22)
    Me.ddCapWizExpression.TabIndex = 24
    '
    'cmdCapWizRemove
    '
    Me.cmdCapWizRemove.CausesValidation = False
    Me.cmdCapWizRemove.Enabled = False
    Me.cmdCapWizRemove.Location = New System.Drawing.Point(93, 56)
    Me.cmdCapWizRemove.Name = "cmdCapWizRemove"
    Me.cmdCapWizRemove.Size = New System.Drawing.Size(72, 23)
    Me.cmdCapWizRemove.TabIndex = 22
    Me.cmdCapWizRemove.Text = "Remove"
    '
    'cmdCapWizAdd
    '
    Me.cmdCapWizAdd.CausesValidation = False
    Me.cmdCapWizAdd.Location = New System.Drawing.Point(17, 56)
    Me.cmdCapWizAdd.Name = "cmdCapWizAdd"
    Me.cmdCapWizAdd.Size = New System.Drawing.Size(72, 23)
    Me.cmdCapWizAdd.TabIndex = 21
    Me.cmdCapWizAdd.Text = "Add"
    '
    'dgCapWizCriteria
    '
    Me.dgCapWizCriteria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgCapWizCriteria.CausesValidation = False
    Me.dgCapWizCriteria.Columns.Add(Me.Column9)
    Me.dgCapWizCriteria.Columns.Add(Me.Column10)
    Me.dgCapWizCriteria.Columns.Add(Me.Column11)
    Me.dgCapWizCriteria.Columns.Add(Me.Column12)
    Me.dgCapWizCriteria.DataRowTemplate = Me.DataRow1
    Me.dgCapWizCriteria.FixedHeaderRows.Add(Me.ColumnManagerRow4)
    Me.dgCapWizCriteria.Location = New System.Drawing.Point(17, 80)
    Me.dgCapWizCriteria.Name = "dgCapWizCriteria"
    Me.dgCapWizCriteria.ReadOnly = False
    Me.dgCapWizCriteria.SelectionMode = System.Windows.Forms.SelectionMode.One
    Me.dgCapWizCriteria.Size = New System.Drawing.Size(707, 97)
    Me.dgCapWizCriteria.TabIndex = 23
    Me.dgCapWizCriteria.TabStop = False
    '
    'Column9
    '
    Me.Column9.CanBeSorted = False
    Me.Column9.CellEditorManager = Me.ComboBoxEditor4
    Me.Column9.ReadOnly = True
    Me.Column9.SortDirection = Xceed.Grid.SortDirection.None
    Me.Column9.Title = "CapWiz Field"
    Me.Column9.VisibleIndex = 0
    Me.Column9.Width = 191
    Me.Column9.Initialize("CapWizField", GetType(String))
    '
    'ComboBoxEditor4
    '
    Me.ComboBoxEditor4.TemplateControl.AllowFreeText = False
    CType(Me.ComboBoxEditor4.TemplateControl, Xceed.Editors.WinTextBoxBase).BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
    Me.ComboBoxEditor4.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.FitFirstColumns
    Me.ComboBoxEditor4.TemplateControl.Controls.Add(Me.ComboBoxEditor4.TemplateControl.TextBoxArea)
    Me.ComboBoxEditor4.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor4.TemplateControl.DropDownControl.TabIndex = 0
    Me.ComboBoxEditor4.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor4.TemplateControl.Location = New System.Drawing.Point(0, 0)
    Me.ComboBoxEditor4.TemplateControl.Name = ""
    Me.ComboBoxEditor4.TemplateControl.TabIndex = 0
    Me.ComboBoxEditor4.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
    '
    'Column10
    '
    Me.Column10.CanBeSorted = False
    Me.Column10.CellEditorManager = Me.ComboBoxEditor5
    Me.Column10.ReadOnly = True
    Me.Column10.SortDirection = Xceed.Grid.SortDirection.None
    Me.Column10.VisibleIndex = 1
    Me.Column10.Width = 135
    Me.Column10.Initialize("Expression", GetType(String))
    '
    'ComboBoxEditor5
    '
    Me.ComboBoxEditor5.TemplateControl.AllowFreeText = False
    CType(Me.ComboBoxEditor5.TemplateControl, Xceed.Editors.WinTextBoxBase).BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
    Me.ComboBoxEditor5.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.FitFirstColumns
    Me.ComboBoxEditor5.TemplateControl.Controls.Add(Me.ComboBoxEditor5.TemplateControl.TextBoxArea)
    Me.ComboBoxEditor5.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor5.TemplateControl.DropDownControl.TabIndex = 0
    Me.ComboBoxEditor5.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor5.TemplateControl.Location = New System.Drawing.Point(0, 0)
    Me.ComboBoxEditor5.TemplateControl.Name = ""
    Me.ComboBoxEditor5.TemplateControl.TabIndex = 0
    Me.ComboBoxEditor5.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
    '
    'Column11
    '
    Me.Column11.CanBeSorted = False
    Me.Column11.ReadOnly = False
    Me.Column11.SortDirection = Xceed.Grid.SortDirection.None
    Me.Column11.Title = "Value"
    Me.Column11.VisibleIndex = 2
    Me.Column11.Width = 233
    Me.Column11.Initialize("Value", GetType(String))
    '
    'Column12
    '
    Me.Column12.CanBeSorted = False
    Me.Column12.CellEditorManager = Me.ComboBoxEditor6
    Me.Column12.SortDirection = Xceed.Grid.SortDirection.None
    Me.Column12.Title = "And/Or"
    Me.Column12.VisibleIndex = 3
    Me.Column12.Initialize("AndOr", GetType(String))
    '
    'ComboBoxEditor6
    '
    Me.ComboBoxEditor6.TemplateControl.AllowFreeText = False
    CType(Me.ComboBoxEditor6.TemplateControl, Xceed.Editors.WinTextBoxBase).BorderStyle = Xceed.Editors.EnhancedBorderStyle.None
    Me.ComboBoxEditor6.TemplateControl.ColumnWidthAdjustment = Xceed.Editors.ColumnWidthAdjustment.FitFirstColumns
    Me.ComboBoxEditor6.TemplateControl.Controls.Add(Me.ComboBoxEditor6.TemplateControl.TextBoxArea)
    Me.ComboBoxEditor6.TemplateControl.DropDownControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor6.TemplateControl.DropDownControl.TabIndex = 0
    Me.ComboBoxEditor6.TemplateControl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ComboBoxEditor6.TemplateControl.Location = New System.Drawing.Point(0, 0)
    Me.ComboBoxEditor6.TemplateControl.MaxDropDownItems = 2
    Me.ComboBoxEditor6.TemplateControl.Name = ""
    Me.ComboBoxEditor6.TemplateControl.TabIndex = 0
    Me.ComboBoxEditor6.TemplateControl.TextPadding = New Xceed.Editors.Margins(2, 2, 0, 0)
    '
    'DataRow1
    '
    Me.DataRow1.Cells.Add(Me.DataCell1)
    Me.DataRow1.Cells.Add(Me.DataCell2)
    Me.DataRow1.Cells.Add(Me.DataCell3)
    Me.DataRow1.Cells.Add(Me.DataCell4)
    Me.DataCell1.Initialize("CapWizField")
    Me.DataCell2.Initialize("Expression")
    Me.DataCell3.Initialize("Value")
    Me.DataCell4.Initialize("AndOr")
    '
    'ColumnManagerRow4
    '
    Me.ColumnManagerRow4.Cells.Add(Me.ColumnManagerCell1)
    Me.ColumnManagerRow4.Cells.Add(Me.ColumnManagerCell2)
    Me.ColumnManagerRow4.Cells.Add(Me.ColumnManagerCell3)
    Me.ColumnManagerRow4.Cells.Add(Me.ColumnManagerCell4)
    Me.ColumnManagerCell1.Initialize("CapWizField")
    Me.ColumnManagerCell2.Initialize("Expression")
    Me.ColumnManagerCell3.Initialize("Value")
    Me.ColumnManagerCell4.Initialize("AndOr")
    '
    'ddCapWizValues
    '
    Me.ddCapWizValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ddCapWizValues.FormattingEnabled = True
    Me.ddCapWizValues.Location = New System.Drawing.Point(391, 28)
    Me.ddCapWizValues.Name = "ddCapWizValues"
    Me.ddCapWizValues.Size = New System.Drawing.Size(333, 22)
    Me.ddCapWizValues.TabIndex = 2
    '
    'Label30
    '
    Me.Label30.AutoSize = True
    Me.Label30.Location = New System.Drawing.Point(14, 8)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(93, 14)
    Me.Label30.TabIndex = 1
    Me.Label30.Text = "CapWiz Field:"
    '
    'ddCapWizFields
    '
    Me.ddCapWizFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ddCapWizFields.FormattingEnabled = True
    Me.ddCapWizFields.Location = New System.Drawing.Point(17, 28)
    Me.ddCapWizFields.Name = "ddCapWizFields"
    Me.ddCapWizFields.Size = New System.Drawing.Size(201, 22)
    Me.ddCapWizFields.TabIndex = 0
    '
    'tpAdvanced
    '
    Me.tpAdvanced.Controls.Add(Me.txtAdvancedSQL)
    Me.tpAdvanced.Controls.Add(Me.Label31)
    Me.tpAdvanced.Location = New System.Drawing.Point(4, 40)
    Me.tpAdvanced.Name = "tpAdvanced"
    Me.tpAdvanced.Size = New System.Drawing.Size(738, 210)
    Me.tpAdvanced.TabIndex = 10
    Me.tpAdvanced.Text = "Advanced"
    Me.tpAdvanced.UseVisualStyleBackColor = True
    '
    'tpProfileType
    '
    Me.tpProfileType.Controls.Add(Me.chklstProfileTypes)
    Me.tpProfileType.Controls.Add(Me.lblProfileType)
    Me.tpProfileType.Location = New System.Drawing.Point(4, 50)
    Me.tpProfileType.Name = "tpProfileType"
    Me.tpProfileType.Size = New System.Drawing.Size(738, 200)
    Me.tpProfileType.TabIndex = 10
    Me.tpProfileType.Text = "Profile Types"
    Me.tpProfileType.UseVisualStyleBackColor = True
    '
    'lblProfileType
    '
    Me.lblProfileType.AutoSize = True
    Me.lblProfileType.CausesValidation = False
    Me.lblProfileType.Location = New System.Drawing.Point(16, 16)
    Me.lblProfileType.Name = "lblProfileType"
    Me.lblProfileType.Size = New System.Drawing.Size(101, 18)
    Me.lblProfileType.TabIndex = 0
    Me.lblProfileType.Text = "Select Profile Types"
    '
    'chklstProfileTypes
    '
    Me.chklstProfileTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.chklstProfileTypes.CheckOnClick = True
    Me.chklstProfileTypes.Location = New System.Drawing.Point(19, 37)
    Me.chklstProfileTypes.Name = "chklstProfileTypes"
    Me.chklstProfileTypes.Size = New System.Drawing.Size(800, 151)
    Me.chklstProfileTypes.TabIndex = 1
    Me.chklstProfileTypes.BackColor = System.Drawing.SystemColors.Control
    Me.chklstProfileTypes.BorderStyle = System.Windows.Forms.BorderStyle.None
    '
    'txtAdvancedSQL
    '
    Me.txtAdvancedSQL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtAdvancedSQL.Location = New System.Drawing.Point(7, 21)
    Me.txtAdvancedSQL.Multiline = True
    Me.txtAdvancedSQL.Name = "txtAdvancedSQL"
    Me.txtAdvancedSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtAdvancedSQL.Size = New System.Drawing.Size(728, 182)
    Me.txtAdvancedSQL.TabIndex = 1
    '
    'Label31
    '
    Me.Label31.AutoSize = True
    Me.Label31.Location = New System.Drawing.Point(4, 4)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(355, 14)
    Me.Label31.TabIndex = 0
    Me.Label31.Text = "SQL PROFILE WHERE CLAUSE (e.g. Profile.ProfileID = 1)"
    '
    'lblRecordCount
    '
    Me.lblRecordCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lblRecordCount.AutoSize = True
    Me.lblRecordCount.CausesValidation = False
    Me.lblRecordCount.Location = New System.Drawing.Point(16, 582)
    Me.lblRecordCount.Name = "lblRecordCount"
    Me.lblRecordCount.Size = New System.Drawing.Size(109, 14)
    Me.lblRecordCount.TabIndex = 26
    Me.lblRecordCount.Text = "Record Count: 0"
    '
    'ToolTip1
    '
    Me.ToolTip1.AutomaticDelay = 300
    Me.ToolTip1.AutoPopDelay = 6000
    Me.ToolTip1.InitialDelay = 300
    Me.ToolTip1.ReshowDelay = 60
    '
    'dgProfiles
    '
    Me.dgProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dgProfiles.CausesValidation = False
    Me.dgProfiles.Columns.Add(Me.colOrgInd)
    Me.dgProfiles.Columns.Add(Me.colOrgName)
    Me.dgProfiles.Columns.Add(Me.colFirstName)
    Me.dgProfiles.Columns.Add(Me.colLastName)
    Me.dgProfiles.Columns.Add(Me.colMi)
    Me.dgProfiles.Columns.Add(Me.colPrefix)
    Me.dgProfiles.Columns.Add(Me.colSuffix)
    Me.dgProfiles.Columns.Add(Me.colTitle)
    Me.dgProfiles.Columns.Add(Me.colAddress1)
    Me.dgProfiles.Columns.Add(Me.colAddress2)
    Me.dgProfiles.Columns.Add(Me.colCity)
    Me.dgProfiles.Columns.Add(Me.colState)
    Me.dgProfiles.Columns.Add(Me.colZip)
    Me.dgProfiles.Columns.Add(Me.colZipExt)
    Me.dgProfiles.Columns.Add(Me.colCounty)
    Me.dgProfiles.Columns.Add(Me.colCountry)
    Me.dgProfiles.Columns.Add(Me.colWorkPhone)
    Me.dgProfiles.Columns.Add(Me.colPhoneDefault)
    Me.dgProfiles.Columns.Add(Me.colHomePhone)
    Me.dgProfiles.Columns.Add(Me.colCellPhone)
    Me.dgProfiles.Columns.Add(Me.colExt)
    Me.dgProfiles.Columns.Add(Me.colFax)
    Me.dgProfiles.Columns.Add(Me.colEmail)
    Me.dgProfiles.Columns.Add(Me.colWebsite)
    Me.dgProfiles.Columns.Add(Me.colMember)
    Me.dgProfiles.Columns.Add(Me.colProspect)
    Me.dgProfiles.Columns.Add(Me.colEmployee)
    Me.dgProfiles.Columns.Add(Me.colVendor)
    Me.dgProfiles.Columns.Add(Me.colReportName)
    Me.dgProfiles.Columns.Add(Me.colASF)
    Me.dgProfiles.Columns.Add(Me.colEmployeesFT)
    Me.dgProfiles.Columns.Add(Me.colEmployeesPT)
    Me.dgProfiles.Columns.Add(Me.colNAICSCode)
    Me.dgProfiles.Columns.Add(Me.colSicCode)
    Me.dgProfiles.Columns.Add(Me.colReferredby)
    Me.dgProfiles.Columns.Add(Me.colSalFormal)
    Me.dgProfiles.Columns.Add(Me.colSalInformal)
    Me.dgProfiles.Columns.Add(Me.colSalMailLabel)
    Me.dgProfiles.Columns.Add(Me.colSal4)
    Me.dgProfiles.Columns.Add(Me.colSal5)
    Me.dgProfiles.Columns.Add(Me.colSal6)
    Me.dgProfiles.Columns.Add(Me.colGender)
    Me.dgProfiles.Columns.Add(Me.colSSN)
    Me.dgProfiles.Columns.Add(Me.colTaxID)
    Me.dgProfiles.Columns.Add(Me.colBirthDate)
    Me.dgProfiles.Columns.Add(Me.colDateCreated)
    Me.dgProfiles.Columns.Add(Me.colDateChanged)
    Me.dgProfiles.Columns.Add(Me.colUC1)
    Me.dgProfiles.Columns.Add(Me.colUC2)
    Me.dgProfiles.Columns.Add(Me.colUC3)
    Me.dgProfiles.Columns.Add(Me.colUC4)
    Me.dgProfiles.Columns.Add(Me.colUC5)
    Me.dgProfiles.Columns.Add(Me.colUC6)
    Me.dgProfiles.Columns.Add(Me.colUC7)
    Me.dgProfiles.Columns.Add(Me.colUC8)
    Me.dgProfiles.Columns.Add(Me.colUC9)
    Me.dgProfiles.Columns.Add(Me.colUC10)
    Me.dgProfiles.Columns.Add(Me.colUserName)
    Me.dgProfiles.Columns.Add(Me.colPassword)
    Me.dgProfiles.Columns.Add(Me.colPreferedContact)
    Me.dgProfiles.Columns.Add(Me.colInactive)
    Me.dgProfiles.Columns.Add(Me.colCustomers)
    Me.dgProfiles.Columns.Add(Me.colDateInactive)
    Me.dgProfiles.Columns.Add(Me.colCustStatus)
    Me.dgProfiles.Columns.Add(Me.colSoldBy)
    Me.dgProfiles.Columns.Add(Me.colAssignedTo)
    Me.dgProfiles.Columns.Add(Me.colBillManually)
    Me.dgProfiles.Columns.Add(Me.colPreferredPaymentMethod)
    Me.dgProfiles.Columns.Add(Me.colPreferredBillingMethod)
    Me.dgProfiles.Columns.Add(Me.colCreditRating)
    Me.dgProfiles.Columns.Add(Me.colDBA)
    Me.dgProfiles.Columns.Add(Me.colNoEmail)
    Me.dgProfiles.Columns.Add(Me.colImageURL)
    Me.dgProfiles.Columns.Add(Me.colNoFax)
    Me.dgProfiles.Columns.Add(Me.colAssignToUserNum)
    Me.dgProfiles.Columns.Add(Me.colAssignedToUsername)
    Me.dgProfiles.Columns.Add(Me.colSoldByUserNum)
    Me.dgProfiles.Columns.Add(Me.colSoldByUsername)
    Me.dgProfiles.Columns.Add(Me.colProfileId)
    Me.dgProfiles.Columns.Add(Me.Column4)
    Me.dgProfiles.Columns.Add(Me.Column5)
    Me.dgProfiles.Columns.Add(Me.Column7)
    Me.dgProfiles.Columns.Add(Me.Column8)
    Me.dgProfiles.Columns.Add(Me.colMainContactName)
    Me.dgProfiles.Columns.Add(Me.colMainContactWorkPhone)
    Me.dgProfiles.Columns.Add(Me.colMainContactHomePhone)
    Me.dgProfiles.Columns.Add(Me.colMainContactEmail)
    Me.dgProfiles.Columns.Add(Me.colNextContactDate)
    Me.dgProfiles.Columns.Add(Me.colMainContactPrefix)
    Me.dgProfiles.Columns.Add(Me.colMainContactFirstName)
    Me.dgProfiles.Columns.Add(Me.colMainContactMI)
    Me.dgProfiles.Columns.Add(Me.colMainContactLastName)
    Me.dgProfiles.Columns.Add(Me.colMainContactSuffix)
    Me.dgProfiles.Columns.Add(Me.colAnnualDues)
    Me.dgProfiles.Columns.Add(Me.colMembershipLevelName)
    Me.dgProfiles.Columns.Add(Me.colMemberSince)
    Me.dgProfiles.Columns.Add(Me.colNumberOfUnits)
    Me.dgProfiles.Columns.Add(Me.colProfileType)
    Me.dgProfiles.Columns.Add(Me.colManagementCompany)
    Me.dgProfiles.Columns.Add(Me.colOwner)
    Me.dgProfiles.Columns.Add(Me.colRole)
    Me.dgProfiles.Columns.Add(Me.colPrimaryCategory)
    Me.dgProfiles.Columns.Add(Me.colListingLevel)
    Me.dgProfiles.Columns.Add(Me.colDetailListingLevel)
    Me.dgProfiles.Columns.Add(Me.colExternalID)
    Me.dgProfiles.Columns.Add(Me.colRelatedOrganization)
    Me.dgProfiles.Columns.Add(Me.colReceivesCommunication)
    Me.dgProfiles.Columns.Add(Me.colNonDuesBillings)
    Me.dgProfiles.Columns.Add(Me.colDuesDatePaid)
    Me.dgProfiles.Columns.Add(Me.colDuesAnchorMonth)
    Me.dgProfiles.Columns.Add(Me.colSumofAmountDue)
    Me.dgProfiles.Columns.Add(Me.colLastEventAttended)
    Me.dgProfiles.Columns.Add(Me.colLastEventSignedUpfor)
    Me.dgProfiles.Columns.Add(Me.colEventsPast12Months)
    Me.dgProfiles.Columns.Add(Me.colReferralsPast12Months)
    Me.dgProfiles.Columns.Add(Me.colLastLoginDate)
    Me.dgProfiles.Columns.Add(Me.colLastContactDate)
    Me.dgProfiles.Columns.Add(Me.colLastContactType)
    Me.dgProfiles.Columns.Add(Me.colContactsPast12Months)
    Me.dgProfiles.ContextMenu = Me.ContextMenu1
    Me.dgProfiles.DataMember = "Profile"
    Me.dgProfiles.DataRowTemplate = Me.dataRowTemplate2
    Me.dgProfiles.DataSource = Me.DsProfileSelector1
    Me.dgProfiles.FixedHeaderRows.Add(Me.GroupByRow1)
    Me.dgProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow2)
    Me.dgProfiles.Location = New System.Drawing.Point(16, 308)
    Me.dgProfiles.Name = "dgProfiles"
    Me.dgProfiles.ReadOnly = True
    Me.dgProfiles.Size = New System.Drawing.Size(744, 266)
    Me.dgProfiles.TabIndex = 29
    Me.dgProfiles.TabStop = False
    '
    'colOrgInd
    '
    Me.colOrgInd.SortDirection = Xceed.Grid.SortDirection.None
    Me.colOrgInd.Title = "Org Indicator"
    Me.colOrgInd.VisibleIndex = 16
    Me.colOrgInd.Initialize("OrgInd")
    '
    'colOrgName
    '
    Me.colOrgName.SortDirection = Xceed.Grid.SortDirection.None
    Me.colOrgName.Title = "OrgName"
    Me.colOrgName.VisibleIndex = 17
    Me.colOrgName.Initialize("OrgName")
    '
    'colFirstName
    '
    Me.colFirstName.SortDirection = Xceed.Grid.SortDirection.None
    Me.colFirstName.Title = "First Name"
    Me.colFirstName.VisibleIndex = 19
    Me.colFirstName.Initialize("FirstName")
    '
    'colLastName
    '
    Me.colLastName.SortDirection = Xceed.Grid.SortDirection.None
    Me.colLastName.Title = "Last Name"
    Me.colLastName.VisibleIndex = 21
    Me.colLastName.Initialize("LastName")
    '
    'colMi
    '
    Me.colMi.SortDirection = Xceed.Grid.SortDirection.None
    Me.colMi.Title = "MI"
    Me.colMi.VisibleIndex = 20
    Me.colMi.Initialize("Mi")
    '
    'colPrefix
    '
    Me.colPrefix.SortDirection = Xceed.Grid.SortDirection.None
    Me.colPrefix.Title = "Prefix"
    Me.colPrefix.VisibleIndex = 18
    Me.colPrefix.Initialize("Prefix")
    '
    'colSuffix
    '
    Me.colSuffix.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSuffix.Title = "Suffix"
    Me.colSuffix.VisibleIndex = 22
    Me.colSuffix.Initialize("Suffix")
    '
    'colTitle
    '
    Me.colTitle.SortDirection = Xceed.Grid.SortDirection.None
    Me.colTitle.Title = "Title"
    Me.colTitle.VisibleIndex = 23
    Me.colTitle.Initialize("Title")
    '
    'colAddress1
    '
    Me.colAddress1.SortDirection = Xceed.Grid.SortDirection.None
    Me.colAddress1.Title = "Address1"
    Me.colAddress1.VisibleIndex = 5
    Me.colAddress1.Width = 190
    Me.colAddress1.Initialize("Address1")
    '
    'colAddress2
    '
    Me.colAddress2.SortDirection = Xceed.Grid.SortDirection.None
    Me.colAddress2.Title = "Address2"
    Me.colAddress2.VisibleIndex = 6
    Me.colAddress2.Width = 111
    Me.colAddress2.Initialize("Address2")
    '
    'colCity
    '
    Me.colCity.SortDirection = Xceed.Grid.SortDirection.None
    Me.colCity.Title = "City"
    Me.colCity.VisibleIndex = 7
    Me.colCity.Width = 119
    Me.colCity.Initialize("City")
    '
    'colState
    '
    Me.colState.SortDirection = Xceed.Grid.SortDirection.None
    Me.colState.Title = "State/Prov"
    Me.colState.VisibleIndex = 8
    Me.colState.Initialize("State")
    '
    'colZip
    '
    Me.colZip.SortDirection = Xceed.Grid.SortDirection.None
    Me.colZip.Title = "Zip/Postal Code"
    Me.colZip.VisibleIndex = 9
    Me.colZip.Width = 110
    Me.colZip.Initialize("Zip")
    '
    'colZipExt
    '
    Me.colZipExt.SortDirection = Xceed.Grid.SortDirection.None
    Me.colZipExt.Title = "ZipExt"
    Me.colZipExt.VisibleIndex = 24
    Me.colZipExt.Initialize("ZipExt")
    '
    'colCounty
    '
    Me.colCounty.SortDirection = Xceed.Grid.SortDirection.None
    Me.colCounty.Title = "County"
    Me.colCounty.VisibleIndex = 25
    Me.colCounty.Initialize("County")
    '
    'colCountry
    '
    Me.colCountry.SortDirection = Xceed.Grid.SortDirection.None
    Me.colCountry.Title = "Country"
    Me.colCountry.VisibleIndex = 26
    Me.colCountry.Initialize("Country")
    '
    'colWorkPhone
    '
    Me.colWorkPhone.SortDirection = Xceed.Grid.SortDirection.None
    Me.colWorkPhone.Title = "Work Phone"
    Me.colWorkPhone.VisibleIndex = 1
    Me.colWorkPhone.Width = 148
    Me.colWorkPhone.Initialize("WorkPhone")
    '
    'colPhoneDefault
    '
    Me.colPhoneDefault.SortDirection = Xceed.Grid.SortDirection.None
    Me.colPhoneDefault.Title = "PhoneDefault"
    Me.colPhoneDefault.VisibleIndex = 27
    Me.colPhoneDefault.Initialize("PhoneDefault")
    '
    'colHomePhone
    '
    Me.colHomePhone.SortDirection = Xceed.Grid.SortDirection.None
    Me.colHomePhone.Title = " Home/Toll Free Phone"
    Me.colHomePhone.VisibleIndex = 2
    Me.colHomePhone.Width = 161
    Me.colHomePhone.Initialize("HomePhone")
    '
    'colCellPhone
    '
    Me.colCellPhone.SortDirection = Xceed.Grid.SortDirection.None
    Me.colCellPhone.Title = "CellPhone"
    Me.colCellPhone.VisibleIndex = 28
    Me.colCellPhone.Initialize("CellPhone")
    '
    'colExt
    '
    Me.colExt.SortDirection = Xceed.Grid.SortDirection.None
    Me.colExt.Title = "Ext"
    Me.colExt.VisibleIndex = 29
    Me.colExt.Initialize("Ext")
    '
    'colFax
    '
    Me.colFax.SortDirection = Xceed.Grid.SortDirection.None
    Me.colFax.Title = "Fax"
    Me.colFax.VisibleIndex = 4
    Me.colFax.Width = 147
    Me.colFax.Initialize("Fax")
    '
    'colEmail
    '
    Me.colEmail.SortDirection = Xceed.Grid.SortDirection.None
    Me.colEmail.Title = "Email"
    Me.colEmail.VisibleIndex = 3
    Me.colEmail.Width = 272
    Me.colEmail.Initialize("Email")
    '
    'colWebsite
    '
    Me.colWebsite.SortDirection = Xceed.Grid.SortDirection.None
    Me.colWebsite.Title = "Website"
    Me.colWebsite.VisibleIndex = 30
    Me.colWebsite.Initialize("Website")
    '
    'colMember
    '
    Me.colMember.SortDirection = Xceed.Grid.SortDirection.None
    Me.colMember.Title = "Member"
    Me.colMember.VisibleIndex = 12
    Me.colMember.Initialize("Member")
    '
    'colProspect
    '
    Me.colProspect.SortDirection = Xceed.Grid.SortDirection.None
    Me.colProspect.Title = "Prospect"
    Me.colProspect.VisibleIndex = 13
    Me.colProspect.Initialize("Prospect")
    '
    'colEmployee
    '
    Me.colEmployee.SortDirection = Xceed.Grid.SortDirection.None
    Me.colEmployee.Title = "Employee"
    Me.colEmployee.VisibleIndex = 14
    Me.colEmployee.Initialize("Employee")
    '
    'colVendor
    '
    Me.colVendor.SortDirection = Xceed.Grid.SortDirection.None
    Me.colVendor.Title = "Vendor"
    Me.colVendor.VisibleIndex = 15
    Me.colVendor.Initialize("Vendor")
    '
    'colReportName
    '
    Me.colReportName.SortDirection = Xceed.Grid.SortDirection.None
    Me.colReportName.Title = "Report Name"
    Me.colReportName.VisibleIndex = 31
    Me.colReportName.Width = 237
    Me.colReportName.Initialize("ReportName")
    '
    'colASF
    '
    Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
    Me.colASF.Title = "Profile Name"
    Me.colASF.VisibleIndex = 0
    Me.colASF.Width = 293
    Me.colASF.Initialize("ASF")
    '
    'colEmployeesFT
    '
    Me.colEmployeesFT.SortDirection = Xceed.Grid.SortDirection.None
    Me.colEmployeesFT.Title = "EmployeesFT"
    Me.colEmployeesFT.VisibleIndex = 32
    Me.colEmployeesFT.Initialize("EmployeesFT")
    '
    'colEmployeesPT
    '
    Me.colEmployeesPT.SortDirection = Xceed.Grid.SortDirection.None
    Me.colEmployeesPT.Title = "EmployeesPT"
    Me.colEmployeesPT.VisibleIndex = 33
    Me.colEmployeesPT.Initialize("EmployeesPT")
    '
    'colNAICSCode
    '
    Me.colNAICSCode.SortDirection = Xceed.Grid.SortDirection.None
    Me.colNAICSCode.Title = "NAICSCode"
    Me.colNAICSCode.VisibleIndex = 34
    Me.colNAICSCode.Initialize("NAICSCode")
    '
    'colSicCode
    '
    Me.colSicCode.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSicCode.Title = "SicCode"
    Me.colSicCode.VisibleIndex = 35
    Me.colSicCode.Initialize("SicCode")
    '
    'colReferredby
    '
    Me.colReferredby.SortDirection = Xceed.Grid.SortDirection.None
    Me.colReferredby.Title = "Referredby"
    Me.colReferredby.VisibleIndex = 36
    Me.colReferredby.Initialize("Referredby")
    '
    'colSalFormal
    '
    Me.colSalFormal.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSalFormal.Title = "SalFormal"
    Me.colSalFormal.VisibleIndex = 37
    Me.colSalFormal.Initialize("SalFormal")
    '
    'colSalInformal
    '
    Me.colSalInformal.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSalInformal.Title = "SalInformal"
    Me.colSalInformal.VisibleIndex = 38
    Me.colSalInformal.Initialize("SalInformal")
    '
    'colSalMailLabel
    '
    Me.colSalMailLabel.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSalMailLabel.Title = "SalMailLabel"
    Me.colSalMailLabel.VisibleIndex = 39
    Me.colSalMailLabel.Initialize("SalMailLabel")
    '
    'colSal4
    '
    Me.colSal4.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSal4.Title = "Sal4"
    Me.colSal4.VisibleIndex = 40
    Me.colSal4.Initialize("Sal4")
    '
    'colSal5
    '
    Me.colSal5.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSal5.Title = "Sal5"
    Me.colSal5.VisibleIndex = 41
    Me.colSal5.Initialize("Sal5")
    '
    'colSal6
    '
    Me.colSal6.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSal6.Title = "Sal6"
    Me.colSal6.VisibleIndex = 42
    Me.colSal6.Initialize("Sal6")
    '
    'colGender
    '
    Me.colGender.SortDirection = Xceed.Grid.SortDirection.None
    Me.colGender.Title = "Gender"
    Me.colGender.VisibleIndex = 43
    Me.colGender.Initialize("Gender")
    '
    'colSSN
    '
    Me.colSSN.SortDirection = Xceed.Grid.SortDirection.None
    Me.colSSN.Title = "SSN"
    Me.colSSN.VisibleIndex = 44
    Me.colSSN.Initialize("SSN")
    '
    'colTaxID
    '
    Me.colTaxID.SortDirection = Xceed.Grid.SortDirection.None
    Me.colTaxID.Title = "TaxID"
    Me.colTaxID.VisibleIndex = 45
    Me.colTaxID.Initialize("TaxID")
    '
    'colBirthDate
    '
    Me.colBirthDate.SortDirection = Xceed.Grid.SortDirection.None
    Me.colBirthDate.Title = "BirthDate"
    Me.colBirthDate.VisibleIndex = 46
    Me.colBirthDate.Initialize("BirthDate")
    '
    'colDateCreated
    '
    Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
    Me.colDateCreated.Title = "DateCreated"
    Me.colDateCreated.VisibleIndex = 47
    Me.colDateCreated.Initialize("DateCreated")
    '
    'colDateChanged
    '
    Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
    Me.colDateChanged.Title = "DateChanged"
    Me.colDateChanged.VisibleIndex = 48
    Me.colDateChanged.Initialize("DateChanged")
    '
    'colUC1
    '
    Me.colUC1.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC1.Title = "UC1"
    Me.colUC1.VisibleIndex = 49
    Me.colUC1.Initialize("UC1")
    '
    'colUC2
    '
    Me.colUC2.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC2.Title = "UC2"
    Me.colUC2.VisibleIndex = 50
    Me.colUC2.Initialize("UC2")
    '
    'colUC3
    '
    Me.colUC3.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC3.Title = "UC3"
    Me.colUC3.VisibleIndex = 51
    Me.colUC3.Initialize("UC3")
    '
    'colUC4
    '
    Me.colUC4.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC4.Title = "UC4"
    Me.colUC4.VisibleIndex = 52
    Me.colUC4.Initialize("UC4")
    '
    'colUC5
    '
    Me.colUC5.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC5.Title = "UC5"
    Me.colUC5.VisibleIndex = 53
    Me.colUC5.Initialize("UC5")
    '
    'colUC6
    '
    Me.colUC6.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC6.Title = "UC6"
    Me.colUC6.VisibleIndex = 54
    Me.colUC6.Initialize("UC6")
    '
    'colUC7
    '
    Me.colUC7.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC7.Title = "UC7"
    Me.colUC7.VisibleIndex = 55
    Me.colUC7.Initialize("UC7")
    '
    'colUC8
    '
    Me.colUC8.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC8.Title = "UC8"
    Me.colUC8.VisibleIndex = 56
    Me.colUC8.Initialize("UC8")
    '
    'colUC9
    '
    Me.colUC9.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC9.Title = "UC9"
    Me.colUC9.VisibleIndex = 57
    Me.colUC9.Initialize("UC9")
    '
    'colUC10
    '
    Me.colUC10.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUC10.Title = "UC10"
    Me.colUC10.VisibleIndex = 58
    Me.colUC10.Initialize("UC10")
    '
    'colUserName
    '
    Me.colUserName.SortDirection = Xceed.Grid.SortDirection.None
    Me.colUserName.Title = "UserName"
    Me.colUserName.VisibleIndex = 59
    Me.colUserName.Initialize("UserName")
    '
    'colPassword
    '
    Me.colPassword.SortDirection = Xceed.Grid.SortDirection.None
    Me.colPassword.Title = "Password"
    Me.colPassword.VisibleIndex = 60
  End Sub

End Class
