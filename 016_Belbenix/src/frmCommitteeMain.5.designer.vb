Partial Class frmCommitteeMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommitteeMain))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.DsCommittee1 = New Belbenix.dsCommittee()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddCommitteeType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkPublic = New System.Windows.Forms.CheckBox()
        Me.chkOnGoing = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddAffCode = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgCommitteeMembers = New Xceed.Grid.GridControl()
        Me.colCommitteeMemberID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colOrgProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colActive = New Xceed.Grid.DataBoundColumn()
        Me.colMemberSince = New Xceed.Grid.DataBoundColumn()
        Me.colDateInactive = New Xceed.Grid.DataBoundColumn()
        Me.colTermExpires = New Xceed.Grid.DataBoundColumn()
        Me.colCustom1 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom2 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom3 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom4 = New Xceed.Grid.DataBoundColumn()
        Me.colCustom5 = New Xceed.Grid.DataBoundColumn()
        Me.colSortName = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colWorkPhone = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1CommitteeMemberID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Active = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MemberSince = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateInactive = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TermExpires = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom5 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SortName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1WorkPhone = New Xceed.Grid.DataCell()
        Me.DsCommitteeMembersAndProfiles1 = New Belbenix.dsCommitteeMembersAndProfiles()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1CommitteeMemberID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Active = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MemberSince = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateInactive = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TermExpires = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom5 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SortName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1WorkPhone = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExportMembers = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dgMeetings = New Xceed.Grid.GridControl()
        Me.colMeetingID = New Xceed.Grid.DataBoundColumn()
        Me.colCommitteeID = New Xceed.Grid.DataBoundColumn()
        Me.colTitle1 = New Xceed.Grid.DataBoundColumn()
        Me.colPurpose = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingDate = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingTime = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingAgenda = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingMinutes = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingCity = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingState = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingZip = New Xceed.Grid.DataBoundColumn()
        Me.colMeetingZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2MeetingID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CommitteeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Purpose = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingTime = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingAgenda = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingMinutes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MeetingZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ChangedBy = New Xceed.Grid.DataCell()
        Me.DsCommitteeMeeting1 = New Belbenix.dsCommitteeMeeting()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2MeetingID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CommitteeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Purpose = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingTime = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingAgenda = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingMinutes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MeetingZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cmdExcelExportMeetings = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.ddProfileNavigator = New System.Windows.Forms.ComboBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.daCommittee = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCommitteeID = New System.Windows.Forms.Label()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.daCommitteeMembersAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daCommitteeMeeting = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        CType(Me.DsCommittee1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgCommitteeMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCommitteeMembersAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgMeetings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCommitteeMeeting1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.Name", True))
        Me.txtName.Location = New System.Drawing.Point(8, 72)
        Me.txtName.MaxLength = 254
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(748, 22)
        Me.txtName.TabIndex = 0
        '
        'DsCommittee1
        '
        Me.DsCommittee1.DataSetName = "dsCommittee"
        Me.DsCommittee1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommittee1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Committee Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(384, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Affiliation Code"
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(8, 112)
        Me.txtDescr.MaxLength = 3000
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(748, 88)
        Me.txtDescr.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Committee Description"
        '
        'ddCommitteeType
        '
        Me.ddCommitteeType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.CommitteeType", True))
        Me.ddCommitteeType.Location = New System.Drawing.Point(8, 32)
        Me.ddCommitteeType.Name = "ddCommitteeType"
        Me.ddCommitteeType.Size = New System.Drawing.Size(368, 22)
        Me.ddCommitteeType.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Committee Type"
        '
        'dteStartDate
        '
        Me.dteStartDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsCommittee1, "Committee.StartDate", True))
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 328)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 11
        '
        'dteEndDate
        '
        Me.dteEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsCommittee1, "Committee.EndDate", True))
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(144, 328)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 12
        '
        'chkActive
        '
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsCommittee1, "Committee.Active", True))
        Me.chkActive.Location = New System.Drawing.Point(8, 240)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(144, 24)
        Me.chkActive.TabIndex = 13
        Me.chkActive.Text = "Active Committee"
        '
        'chkPublic
        '
        Me.chkPublic.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsCommittee1, "Committee.IsPublic", True))
        Me.chkPublic.Location = New System.Drawing.Point(8, 264)
        Me.chkPublic.Name = "chkPublic"
        Me.chkPublic.Size = New System.Drawing.Size(248, 24)
        Me.chkPublic.TabIndex = 14
        Me.chkPublic.Text = "Public Committee"
        '
        'chkOnGoing
        '
        Me.chkOnGoing.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsCommittee1, "Committee.OnGoing", True))
        Me.chkOnGoing.Location = New System.Drawing.Point(8, 288)
        Me.chkOnGoing.Name = "chkOnGoing"
        Me.chkOnGoing.Size = New System.Drawing.Size(248, 24)
        Me.chkOnGoing.TabIndex = 15
        Me.chkOnGoing.Text = "Ongoing Committee"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Start Date"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 312)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "End Date"
        '
        'ddAssignedTo
        '
        Me.ddAssignedTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.AssignedTo", True))
        Me.ddAssignedTo.Location = New System.Drawing.Point(8, 216)
        Me.ddAssignedTo.Name = "ddAssignedTo"
        Me.ddAssignedTo.Size = New System.Drawing.Size(176, 22)
        Me.ddAssignedTo.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Assigned To"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(224, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Notes (Internal)"
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.Notes", True))
        Me.txtNotes.Location = New System.Drawing.Point(11, 379)
        Me.txtNotes.MaxLength = 3000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(745, 61)
        Me.txtNotes.TabIndex = 20
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtZipExt)
        Me.GroupBox1.Controls.Add(Me.txtZip)
        Me.GroupBox1.Controls.Add(Me.ddState)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.lblAddress1)
        Me.GroupBox1.Controls.Add(Me.lblAddress2)
        Me.GroupBox1.Controls.Add(Me.txtAddress2)
        Me.GroupBox1.Controls.Add(Me.txtAddress1)
        Me.GroupBox1.Controls.Add(Me.lblZip)
        Me.GroupBox1.Controls.Add(Me.lblCity)
        Me.GroupBox1.Controls.Add(Me.lblDash)
        Me.GroupBox1.Controls.Add(Me.lblZipExt)
        Me.GroupBox1.Controls.Add(Me.lblState)
        Me.GroupBox1.Location = New System.Drawing.Point(324, 206)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 152)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Meeting Location Defaults"
        '
        'txtZipExt
        '
        Me.txtZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetZipExt", True))
        Me.txtZipExt.Location = New System.Drawing.Point(360, 120)
        Me.txtZipExt.Name = "txtZipExt"
        Me.txtZipExt.Size = New System.Drawing.Size(48, 22)
        Me.txtZipExt.TabIndex = 99
        '
        'txtZip
        '
        Me.txtZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetZip", True))
        Me.txtZip.Location = New System.Drawing.Point(232, 120)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(108, 22)
        Me.txtZip.TabIndex = 98
        '
        'ddState
        '
        Me.ddState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetState", True))
        Me.ddState.Location = New System.Drawing.Point(144, 120)
        Me.ddState.Name = "ddState"
        Me.ddState.Size = New System.Drawing.Size(80, 22)
        Me.ddState.TabIndex = 97
        '
        'txtCity
        '
        Me.txtCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetCity", True))
        Me.txtCity.Location = New System.Drawing.Point(16, 120)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(112, 22)
        Me.txtCity.TabIndex = 96
        '
        'lblAddress1
        '
        Me.lblAddress1.Location = New System.Drawing.Point(16, 24)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress1.TabIndex = 106
        Me.lblAddress1.Text = "Address 1"
        '
        'lblAddress2
        '
        Me.lblAddress2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress2.Location = New System.Drawing.Point(16, 64)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(224, 16)
        Me.lblAddress2.TabIndex = 105
        Me.lblAddress2.Text = "Address 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetAddress2", True))
        Me.txtAddress2.Location = New System.Drawing.Point(16, 80)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(392, 22)
        Me.txtAddress2.TabIndex = 95
        '
        'txtAddress1
        '
        Me.txtAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.MeetAddress1", True))
        Me.txtAddress1.Location = New System.Drawing.Point(16, 40)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(392, 22)
        Me.txtAddress1.TabIndex = 94
        '
        'lblZip
        '
        Me.lblZip.Location = New System.Drawing.Point(232, 104)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(108, 16)
        Me.lblZip.TabIndex = 104
        Me.lblZip.Text = "Zip/Postal Code"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(16, 104)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(64, 16)
        Me.lblCity.TabIndex = 103
        Me.lblCity.Text = "City"
        '
        'lblDash
        '
        Me.lblDash.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDash.Location = New System.Drawing.Point(344, 120)
        Me.lblDash.Name = "lblDash"
        Me.lblDash.Size = New System.Drawing.Size(16, 16)
        Me.lblDash.TabIndex = 102
        Me.lblDash.Text = "__"
        Me.lblDash.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblZipExt
        '
        Me.lblZipExt.Location = New System.Drawing.Point(360, 104)
        Me.lblZipExt.Name = "lblZipExt"
        Me.lblZipExt.Size = New System.Drawing.Size(64, 16)
        Me.lblZipExt.TabIndex = 101
        Me.lblZipExt.Text = "Zip Ext"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(144, 104)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(82, 16)
        Me.lblState.TabIndex = 100
        Me.lblState.Text = "State/Prov"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'ddAffCode
        '
        Me.ddAffCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.AffCode", True))
        Me.ddAffCode.Location = New System.Drawing.Point(384, 32)
        Me.ddAffCode.Name = "ddAffCode"
        Me.ddAffCode.Size = New System.Drawing.Size(372, 22)
        Me.ddAffCode.TabIndex = 24
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(776, 504)
        Me.TabControl1.TabIndex = 70
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ddCommitteeType)
        Me.TabPage1.Controls.Add(Me.txtDescr)
        Me.TabPage1.Controls.Add(Me.ddAffCode)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.dteStartDate)
        Me.TabPage1.Controls.Add(Me.chkActive)
        Me.TabPage1.Controls.Add(Me.chkPublic)
        Me.TabPage1.Controls.Add(Me.ddAssignedTo)
        Me.TabPage1.Controls.Add(Me.dteEndDate)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.chkOnGoing)
        Me.TabPage1.Controls.Add(Me.txtNotes)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(768, 477)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Committee"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.dgCommitteeMembers)
        Me.TabPage2.Controls.Add(Me.cmdExcelExportMembers)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(768, 478)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Committee Members"
        Me.TabPage2.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 14)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Committee Members"
        '
        'dgCommitteeMembers
        '
        Me.dgCommitteeMembers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCommitteeMembers.Columns.Add(Me.colCommitteeMemberID)
        Me.dgCommitteeMembers.Columns.Add(Me.colProfileID)
        Me.dgCommitteeMembers.Columns.Add(Me.colOrgProfileID)
        Me.dgCommitteeMembers.Columns.Add(Me.colProfileName)
        Me.dgCommitteeMembers.Columns.Add(Me.colOrgName)
        Me.dgCommitteeMembers.Columns.Add(Me.colTitle)
        Me.dgCommitteeMembers.Columns.Add(Me.colActive)
        Me.dgCommitteeMembers.Columns.Add(Me.colMemberSince)
        Me.dgCommitteeMembers.Columns.Add(Me.colDateInactive)
        Me.dgCommitteeMembers.Columns.Add(Me.colTermExpires)
        Me.dgCommitteeMembers.Columns.Add(Me.colCustom1)
        Me.dgCommitteeMembers.Columns.Add(Me.colCustom2)
        Me.dgCommitteeMembers.Columns.Add(Me.colCustom3)
        Me.dgCommitteeMembers.Columns.Add(Me.colCustom4)
        Me.dgCommitteeMembers.Columns.Add(Me.colCustom5)
        Me.dgCommitteeMembers.Columns.Add(Me.colSortName)
        Me.dgCommitteeMembers.Columns.Add(Me.colEmail)
        Me.dgCommitteeMembers.Columns.Add(Me.colWorkPhone)
        Me.dgCommitteeMembers.DataMember = "CommitteeMember"
        Me.dgCommitteeMembers.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCommitteeMembers.DataSource = Me.DsCommitteeMembersAndProfiles1
        Me.dgCommitteeMembers.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCommitteeMembers.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCommitteeMembers.Location = New System.Drawing.Point(12, 32)
        Me.dgCommitteeMembers.Name = "dgCommitteeMembers"
        Me.dgCommitteeMembers.ReadOnly = True
        Me.dgCommitteeMembers.Size = New System.Drawing.Size(748, 435)
        Me.dgCommitteeMembers.TabIndex = 32
        '
        'colCommitteeMemberID
        '
        Me.colCommitteeMemberID.Title = "Committee MemberID"
        Me.colCommitteeMemberID.VisibleIndex = 6
        Me.colCommitteeMemberID.Width = 163
        Me.colCommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.Visible = True
        Me.colProfileID.VisibleIndex = 7
        Me.colProfileID.Initialize("ProfileID")
        '
        'colOrgProfileID
        '
        Me.colOrgProfileID.Title = "Org Profile ID"
        Me.colOrgProfileID.Visible = True
        Me.colOrgProfileID.VisibleIndex = 8
        Me.colOrgProfileID.Initialize("OrgProfileID")
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Committee Member"
        Me.colProfileName.VisibleIndex = 0
        Me.colProfileName.Width = 287
        Me.colProfileName.Initialize("ProfileName")
        '
        'colOrgName
        '
        Me.colOrgName.Title = "Representing Organization"
        Me.colOrgName.VisibleIndex = 2
        Me.colOrgName.Width = 384
        Me.colOrgName.Initialize("OrgName")
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 181
        Me.colTitle.Initialize("Title")
        '
        'colActive
        '
        Me.colActive.Title = "Active"
        Me.colActive.VisibleIndex = 4
        Me.colActive.Initialize("Active")
        '
        'colMemberSince
        '
        Me.colMemberSince.Title = "Member Since"
        Me.colMemberSince.VisibleIndex = 3
        Me.colMemberSince.Width = 108
        Me.colMemberSince.Initialize("MemberSince")
        '
        'colDateInactive
        '
        Me.colDateInactive.FormatSpecifier = "d"
        Me.colDateInactive.Title = "Date Inactive"
        Me.colDateInactive.VisibleIndex = 5
        Me.colDateInactive.Width = 130
        Me.colDateInactive.Initialize("DateInactive")
        '
        'colTermExpires
        '
        Me.colTermExpires.FormatSpecifier = "d"
        Me.colTermExpires.Title = "Term Expires"
        Me.colTermExpires.VisibleIndex = 12
        Me.colTermExpires.Initialize("TermExpires")
        '
        'colCustom1
        '
        Me.colCustom1.Title = "Custom 1"
        Me.colCustom1.VisibleIndex = 13
        Me.colCustom1.Initialize("Custom1")
        '
        'colCustom2
        '
        Me.colCustom2.Title = "Custom 2"
        Me.colCustom2.VisibleIndex = 14
        Me.colCustom2.Initialize("Custom2")
        '
        'colCustom3
        '
        Me.colCustom3.Title = "Custom 3"
        Me.colCustom3.VisibleIndex = 15
        Me.colCustom3.Initialize("Custom3")
        '
        'colCustom4
        '
        Me.colCustom4.Title = "Custom 4"
        Me.colCustom4.VisibleIndex = 16
        Me.colCustom4.Initialize("Custom4")
        '
        'colCustom5
        '
        Me.colCustom5.Title = "Custom 5"
        Me.colCustom5.VisibleIndex = 17
        Me.colCustom5.Initialize("Custom5")
        '
        'colSortName
        '
        Me.colSortName.Title = "Sort Name"
        Me.colSortName.VisibleIndex = 9
        Me.colSortName.Width = 207
        Me.colSortName.Initialize("SortName")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 10
        Me.colEmail.Width = 168
        Me.colEmail.Initialize("Email")
        '
        'colWorkPhone
        '
        Me.colWorkPhone.Title = "Work Phone"
        Me.colWorkPhone.VisibleIndex = 11
        Me.colWorkPhone.Width = 171
        Me.colWorkPhone.Initialize("WorkPhone")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommitteeMemberID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1OrgName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Active)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MemberSince)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateInactive)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TermExpires)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom3)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom4)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom5)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SortName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Email)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WorkPhone)
        '
        'celldataRowTemplate1CommitteeMemberID
        '
        Me.celldataRowTemplate1CommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1OrgProfileID
        '
        Me.celldataRowTemplate1OrgProfileID.Initialize("OrgProfileID")
        '
        'celldataRowTemplate1ProfileName
        '
        Me.celldataRowTemplate1ProfileName.Initialize("ProfileName")
        '
        'celldataRowTemplate1OrgName
        '
        Me.celldataRowTemplate1OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate1Title
        '
        Me.celldataRowTemplate1Title.Initialize("Title")
        '
        'celldataRowTemplate1Active
        '
        Me.celldataRowTemplate1Active.Initialize("Active")
        '
        'celldataRowTemplate1MemberSince
        '
        Me.celldataRowTemplate1MemberSince.Initialize("MemberSince")
        '
        'celldataRowTemplate1DateInactive
        '
        Me.celldataRowTemplate1DateInactive.Initialize("DateInactive")
        '
        'celldataRowTemplate1TermExpires
        '
        Me.celldataRowTemplate1TermExpires.Initialize("TermExpires")
        '
        'celldataRowTemplate1Custom1
        '
        Me.celldataRowTemplate1Custom1.Initialize("Custom1")
        '
        'celldataRowTemplate1Custom2
        '
        Me.celldataRowTemplate1Custom2.Initialize("Custom2")
        '
        'celldataRowTemplate1Custom3
        '
        Me.celldataRowTemplate1Custom3.Initialize("Custom3")
        '
        'celldataRowTemplate1Custom4
        '
        Me.celldataRowTemplate1Custom4.Initialize("Custom4")
        '
        'celldataRowTemplate1Custom5
        '
        Me.celldataRowTemplate1Custom5.Initialize("Custom5")
        '
        'celldataRowTemplate1SortName
        '
        Me.celldataRowTemplate1SortName.Initialize("SortName")
        '
        'celldataRowTemplate1Email
        '
        Me.celldataRowTemplate1Email.Initialize("Email")
        '
        'celldataRowTemplate1WorkPhone
        '
        Me.celldataRowTemplate1WorkPhone.Initialize("WorkPhone")
        '
        'DsCommitteeMembersAndProfiles1
        '
        Me.DsCommitteeMembersAndProfiles1.DataSetName = "dsCommitteeMembersAndProfiles"
        Me.DsCommitteeMembersAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommitteeMembersAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommitteeMemberID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1OrgName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Active)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MemberSince)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateInactive)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TermExpires)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom3)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom4)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom5)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SortName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Email)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WorkPhone)
        '
        'cellColumnManagerRow1CommitteeMemberID
        '
        Me.cellColumnManagerRow1CommitteeMemberID.Initialize("CommitteeMemberID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1OrgProfileID
        '
        Me.cellColumnManagerRow1OrgProfileID.Initialize("OrgProfileID")
        '
        'cellColumnManagerRow1ProfileName
        '
        Me.cellColumnManagerRow1ProfileName.Initialize("ProfileName")
        '
        'cellColumnManagerRow1OrgName
        '
        Me.cellColumnManagerRow1OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow1Title
        '
        Me.cellColumnManagerRow1Title.Initialize("Title")
        '
        'cellColumnManagerRow1Active
        '
        Me.cellColumnManagerRow1Active.Initialize("Active")
        '
        'cellColumnManagerRow1MemberSince
        '
        Me.cellColumnManagerRow1MemberSince.Initialize("MemberSince")
        '
        'cellColumnManagerRow1DateInactive
        '
        Me.cellColumnManagerRow1DateInactive.Initialize("DateInactive")
        '
        'cellColumnManagerRow1TermExpires
        '
        Me.cellColumnManagerRow1TermExpires.Initialize("TermExpires")
        '
        'cellColumnManagerRow1Custom1
        '
        Me.cellColumnManagerRow1Custom1.Initialize("Custom1")
        '
        'cellColumnManagerRow1Custom2
        '
        Me.cellColumnManagerRow1Custom2.Initialize("Custom2")
        '
        'cellColumnManagerRow1Custom3
        '
        Me.cellColumnManagerRow1Custom3.Initialize("Custom3")
        '
        'cellColumnManagerRow1Custom4
        '
        Me.cellColumnManagerRow1Custom4.Initialize("Custom4")
        '
        'cellColumnManagerRow1Custom5
        '
        Me.cellColumnManagerRow1Custom5.Initialize("Custom5")
        '
        'cellColumnManagerRow1SortName
        '
        Me.cellColumnManagerRow1SortName.Initialize("SortName")
        '
        'cellColumnManagerRow1Email
        '
        Me.cellColumnManagerRow1Email.Initialize("Email")
        '
        'cellColumnManagerRow1WorkPhone
        '
        Me.cellColumnManagerRow1WorkPhone.Initialize("WorkPhone")
        '
        'cmdExcelExportMembers
        '
        Me.cmdExcelExportMembers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExportMembers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExportMembers.Image = CType(resources.GetObject("cmdExcelExportMembers.Image"), System.Drawing.Image)
        Me.cmdExcelExportMembers.Location = New System.Drawing.Point(736, 3)
        Me.cmdExcelExportMembers.Name = "cmdExcelExportMembers"
        Me.cmdExcelExportMembers.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExportMembers.TabIndex = 30
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.dgMeetings)
        Me.TabPage3.Controls.Add(Me.cmdExcelExportMeetings)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(768, 478)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Meetings"
        Me.TabPage3.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 14)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Committee Meetings"
        '
        'dgMeetings
        '
        Me.dgMeetings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMeetings.Columns.Add(Me.colMeetingID)
        Me.dgMeetings.Columns.Add(Me.colCommitteeID)
        Me.dgMeetings.Columns.Add(Me.colTitle1)
        Me.dgMeetings.Columns.Add(Me.colPurpose)
        Me.dgMeetings.Columns.Add(Me.colMeetingDate)
        Me.dgMeetings.Columns.Add(Me.colMeetingTime)
        Me.dgMeetings.Columns.Add(Me.colMeetingAgenda)
        Me.dgMeetings.Columns.Add(Me.colMeetingMinutes)
        Me.dgMeetings.Columns.Add(Me.colNotes)
        Me.dgMeetings.Columns.Add(Me.colMeetingAddress1)
        Me.dgMeetings.Columns.Add(Me.colMeetingAddress2)
        Me.dgMeetings.Columns.Add(Me.colMeetingCity)
        Me.dgMeetings.Columns.Add(Me.colMeetingState)
        Me.dgMeetings.Columns.Add(Me.colMeetingZip)
        Me.dgMeetings.Columns.Add(Me.colMeetingZipExt)
        Me.dgMeetings.Columns.Add(Me.colDateCreated)
        Me.dgMeetings.Columns.Add(Me.colDateChanged)
        Me.dgMeetings.Columns.Add(Me.colChangedBy)
        Me.dgMeetings.DataMember = "CommitteeMeeting"
        Me.dgMeetings.DataRowTemplate = Me.dataRowTemplate2
        Me.dgMeetings.DataSource = Me.DsCommitteeMeeting1
        Me.dgMeetings.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgMeetings.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgMeetings.Location = New System.Drawing.Point(8, 32)
        Me.dgMeetings.Name = "dgMeetings"
        Me.dgMeetings.ReadOnly = True
        Me.dgMeetings.Size = New System.Drawing.Size(752, 428)
        Me.dgMeetings.TabIndex = 31
        '
        'colMeetingID
        '
        Me.colMeetingID.Title = "MeetingID"
        Me.colMeetingID.VisibleIndex = 3
        Me.colMeetingID.Initialize("MeetingID")
        '
        'colCommitteeID
        '
        Me.colCommitteeID.Title = "CommitteeID"
        Me.colCommitteeID.VisibleIndex = 4
        Me.colCommitteeID.Initialize("CommitteeID")
        '
        'colTitle1
        '
        Me.colTitle1.Title = "Title"
        Me.colTitle1.VisibleIndex = 1
        Me.colTitle1.Width = 464
        Me.colTitle1.Initialize("Title")
        '
        'colPurpose
        '
        Me.colPurpose.Title = "Purpose"
        Me.colPurpose.VisibleIndex = 2
        Me.colPurpose.Width = 285
        Me.colPurpose.Initialize("Purpose")
        '
        'colMeetingDate
        '
        Me.colMeetingDate.FormatSpecifier = "d"
        Me.colMeetingDate.Title = "Meeting Date"
        Me.colMeetingDate.VisibleIndex = 0
        Me.colMeetingDate.Width = 111
        Me.colMeetingDate.Initialize("MeetingDate")
        '
        'colMeetingTime
        '
        Me.colMeetingTime.Title = "Meeting Time"
        Me.colMeetingTime.VisibleIndex = 5
        Me.colMeetingTime.Initialize("MeetingTime")
        '
        'colMeetingAgenda
        '
        Me.colMeetingAgenda.Title = "Meeting Agenda"
        Me.colMeetingAgenda.VisibleIndex = 6
        Me.colMeetingAgenda.Width = 385
        Me.colMeetingAgenda.Initialize("MeetingAgenda")
        '
        'colMeetingMinutes
        '
        Me.colMeetingMinutes.Title = "Meeting Minutes"
        Me.colMeetingMinutes.VisibleIndex = 7
        Me.colMeetingMinutes.Width = 331
        Me.colMeetingMinutes.Initialize("MeetingMinutes")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 8
        Me.colNotes.Width = 356
        Me.colNotes.Initialize("Notes")
        '
        'colMeetingAddress1
        '
        Me.colMeetingAddress1.Title = "Meeting Address1"
        Me.colMeetingAddress1.VisibleIndex = 9
        Me.colMeetingAddress1.Width = 142
        Me.colMeetingAddress1.Initialize("MeetingAddress1")
        '
        'colMeetingAddress2
        '
        Me.colMeetingAddress2.Title = "Meeting Address2"
        Me.colMeetingAddress2.VisibleIndex = 10
        Me.colMeetingAddress2.Width = 200
        Me.colMeetingAddress2.Initialize("MeetingAddress2")
        '
        'colMeetingCity
        '
        Me.colMeetingCity.Title = "Meeting City"
        Me.colMeetingCity.VisibleIndex = 11
        Me.colMeetingCity.Width = 187
        Me.colMeetingCity.Initialize("MeetingCity")
        '
        'colMeetingState
        '
        Me.colMeetingState.Title = "Meeting State"
        Me.colMeetingState.VisibleIndex = 12
        Me.colMeetingState.Initialize("MeetingState")
        '
        'colMeetingZip
        '
        Me.colMeetingZip.Title = "Meeting Zip"
        Me.colMeetingZip.VisibleIndex = 13
        Me.colMeetingZip.Initialize("MeetingZip")
        '
        'colMeetingZipExt
        '
        Me.colMeetingZipExt.Title = "Meeting ZipExt"
        Me.colMeetingZipExt.VisibleIndex = 14
        Me.colMeetingZipExt.Initialize("MeetingZipExt")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 15
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 16
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 17
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommitteeID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Title)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Purpose)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingTime)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingAgenda)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingMinutes)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Notes)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingAddress1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingAddress2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingCity)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingState)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingZip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MeetingZipExt)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ChangedBy)
        '
        'celldataRowTemplate2MeetingID
        '
        Me.celldataRowTemplate2MeetingID.Initialize("MeetingID")
        '
        'celldataRowTemplate2CommitteeID
        '
        Me.celldataRowTemplate2CommitteeID.Initialize("CommitteeID")
        '
        'celldataRowTemplate2Title
        '
        Me.celldataRowTemplate2Title.Initialize("Title")
        '
        'celldataRowTemplate2Purpose
        '
        Me.celldataRowTemplate2Purpose.Initialize("Purpose")
        '
        'celldataRowTemplate2MeetingDate
        '
        Me.celldataRowTemplate2MeetingDate.Initialize("MeetingDate")
        '
        'celldataRowTemplate2MeetingTime
        '
        Me.celldataRowTemplate2MeetingTime.Initialize("MeetingTime")
        '
        'celldataRowTemplate2MeetingAgenda
        '
        Me.celldataRowTemplate2MeetingAgenda.Initialize("MeetingAgenda")
        '
        'celldataRowTemplate2MeetingMinutes
        '
        Me.celldataRowTemplate2MeetingMinutes.Initialize("MeetingMinutes")
        '
        'celldataRowTemplate2Notes
        '
        Me.celldataRowTemplate2Notes.Initialize("Notes")
        '
        'celldataRowTemplate2MeetingAddress1
        '
        Me.celldataRowTemplate2MeetingAddress1.Initialize("MeetingAddress1")
        '
        'celldataRowTemplate2MeetingAddress2
        '
        Me.celldataRowTemplate2MeetingAddress2.Initialize("MeetingAddress2")
        '
        'celldataRowTemplate2MeetingCity
        '
        Me.celldataRowTemplate2MeetingCity.Initialize("MeetingCity")
        '
        'celldataRowTemplate2MeetingState
        '
        Me.celldataRowTemplate2MeetingState.Initialize("MeetingState")
        '
        'celldataRowTemplate2MeetingZip
        '
        Me.celldataRowTemplate2MeetingZip.Initialize("MeetingZip")
        '
        'celldataRowTemplate2MeetingZipExt
        '
        Me.celldataRowTemplate2MeetingZipExt.Initialize("MeetingZipExt")
        '
        'celldataRowTemplate2DateCreated
        '
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate2DateChanged
        '
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate2ChangedBy
        '
        Me.celldataRowTemplate2ChangedBy.Initialize("ChangedBy")
        '
        'DsCommitteeMeeting1
        '
        Me.DsCommitteeMeeting1.DataSetName = "dsCommitteeMeeting"
        Me.DsCommitteeMeeting1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCommitteeMeeting1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommitteeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Title)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Purpose)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingTime)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingAgenda)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingMinutes)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Notes)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingAddress1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingAddress2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingCity)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingState)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingZip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MeetingZipExt)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ChangedBy)
        '
        'cellColumnManagerRow2MeetingID
        '
        Me.cellColumnManagerRow2MeetingID.Initialize("MeetingID")
        '
        'cellColumnManagerRow2CommitteeID
        '
        Me.cellColumnManagerRow2CommitteeID.Initialize("CommitteeID")
        '
        'cellColumnManagerRow2Title
        '
        Me.cellColumnManagerRow2Title.Initialize("Title")
        '
        'cellColumnManagerRow2Purpose
        '
        Me.cellColumnManagerRow2Purpose.Initialize("Purpose")
        '
        'cellColumnManagerRow2MeetingDate
        '
        Me.cellColumnManagerRow2MeetingDate.Initialize("MeetingDate")
        '
        'cellColumnManagerRow2MeetingTime
        '
        Me.cellColumnManagerRow2MeetingTime.Initialize("MeetingTime")
        '
        'cellColumnManagerRow2MeetingAgenda
        '
        Me.cellColumnManagerRow2MeetingAgenda.Initialize("MeetingAgenda")
        '
        'cellColumnManagerRow2MeetingMinutes
        '
        Me.cellColumnManagerRow2MeetingMinutes.Initialize("MeetingMinutes")
        '
        'cellColumnManagerRow2Notes
        '
        Me.cellColumnManagerRow2Notes.Initialize("Notes")
        '
        'cellColumnManagerRow2MeetingAddress1
        '
        Me.cellColumnManagerRow2MeetingAddress1.Initialize("MeetingAddress1")
        '
        'cellColumnManagerRow2MeetingAddress2
        '
        Me.cellColumnManagerRow2MeetingAddress2.Initialize("MeetingAddress2")
        '
        'cellColumnManagerRow2MeetingCity
        '
        Me.cellColumnManagerRow2MeetingCity.Initialize("MeetingCity")
        '
        'cellColumnManagerRow2MeetingState
        '
        Me.cellColumnManagerRow2MeetingState.Initialize("MeetingState")
        '
        'cellColumnManagerRow2MeetingZip
        '
        Me.cellColumnManagerRow2MeetingZip.Initialize("MeetingZip")
        '
        'cellColumnManagerRow2MeetingZipExt
        '
        Me.cellColumnManagerRow2MeetingZipExt.Initialize("MeetingZipExt")
        '
        'cellColumnManagerRow2DateCreated
        '
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow2DateChanged
        '
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow2ChangedBy
        '
        Me.cellColumnManagerRow2ChangedBy.Initialize("ChangedBy")
        '
        'cmdExcelExportMeetings
        '
        Me.cmdExcelExportMeetings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExportMeetings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExportMeetings.Image = CType(resources.GetObject("cmdExcelExportMeetings.Image"), System.Drawing.Image)
        Me.cmdExcelExportMeetings.Location = New System.Drawing.Point(736, 6)
        Me.cmdExcelExportMeetings.Name = "cmdExcelExportMeetings"
        Me.cmdExcelExportMeetings.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExportMeetings.TabIndex = 30
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(0, 0)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(60, 25)
        Me.cmdNew.TabIndex = 76
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(59, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(60, 25)
        Me.cmdSave.TabIndex = 79
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(177, 0)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 25)
        Me.cmdDelete.TabIndex = 77
        Me.cmdDelete.Text = "Delete"
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(118, 0)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(60, 25)
        Me.cmdLookup.TabIndex = 78
        Me.cmdLookup.Text = "Search"
        '
        'ddProfileNavigator
        '
        Me.ddProfileNavigator.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ddProfileNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProfileNavigator.BackColor = System.Drawing.SystemColors.Window
        Me.ddProfileNavigator.DataSource = Me.DsCommittee1
        Me.ddProfileNavigator.DisplayMember = "Committee.Name"
        Me.ddProfileNavigator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileNavigator.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ddProfileNavigator.Location = New System.Drawing.Point(239, 0)
        Me.ddProfileNavigator.MaxDropDownItems = 25
        Me.ddProfileNavigator.Name = "ddProfileNavigator"
        Me.ddProfileNavigator.Size = New System.Drawing.Size(367, 24)
        Me.ddProfileNavigator.TabIndex = 75
        Me.ddProfileNavigator.ValueMember = "Committee.CommitteeID"
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.Location = New System.Drawing.Point(728, 0)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(40, 25)
        Me.cmdLast.TabIndex = 74
        Me.cmdLast.Text = ">>"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(688, 0)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(40, 25)
        Me.cmdNext.TabIndex = 73
        Me.cmdNext.Text = ">"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(648, 0)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(40, 25)
        Me.cmdPrevious.TabIndex = 72
        Me.cmdPrevious.Text = "<"
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.Location = New System.Drawing.Point(608, 0)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(40, 25)
        Me.cmdFirst.TabIndex = 71
        Me.cmdFirst.Text = "<<"
        '
        'daCommittee
        '
        Me.daCommittee.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCommittee.InsertCommand = Me.SqlInsertCommand1
        Me.daCommittee.SelectCommand = Me.SqlSelectCommand1
        Me.daCommittee.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Committee", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("AffCode", "AffCode"), New System.Data.Common.DataColumnMapping("CommitteeType", "CommitteeType"), New System.Data.Common.DataColumnMapping("Name", "Name"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("OnGoing", "OnGoing"), New System.Data.Common.DataColumnMapping("StartDate", "StartDate"), New System.Data.Common.DataColumnMapping("EndDate", "EndDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("MeetAddress1", "MeetAddress1"), New System.Data.Common.DataColumnMapping("MeetAddress2", "MeetAddress2"), New System.Data.Common.DataColumnMapping("MeetCity", "MeetCity"), New System.Data.Common.DataColumnMapping("MeetState", "MeetState"), New System.Data.Common.DataColumnMapping("MeetZip", "MeetZip"), New System.Data.Common.DataColumnMapping("MeetZipExt", "MeetZipExt")})})
        Me.daCommittee.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetState", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZip", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OnGoing", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OnGoing", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 50, "AffCode"), New System.Data.SqlClient.SqlParameter("@CommitteeType", System.Data.SqlDbType.NVarChar, 50, "CommitteeType"), New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 254, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 1, "Active"), New System.Data.SqlClient.SqlParameter("@OnGoing", System.Data.SqlDbType.Bit, 1, "OnGoing"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.NVarChar, 50, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@MeetAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetAddress1"), New System.Data.SqlClient.SqlParameter("@MeetAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetAddress2"), New System.Data.SqlClient.SqlParameter("@MeetCity", System.Data.SqlDbType.NVarChar, 100, "MeetCity"), New System.Data.SqlClient.SqlParameter("@MeetState", System.Data.SqlDbType.NVarChar, 50, "MeetState"), New System.Data.SqlClient.SqlParameter("@MeetZip", System.Data.SqlDbType.NVarChar, 20, "MeetZip"), New System.Data.SqlClient.SqlParameter("@MeetZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetZipExt")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AffCode", System.Data.SqlDbType.NVarChar, 50, "AffCode"), New System.Data.SqlClient.SqlParameter("@CommitteeType", System.Data.SqlDbType.NVarChar, 50, "CommitteeType"), New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.NVarChar, 254, "Name"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 1073741823, "Descr"), New System.Data.SqlClient.SqlParameter("@Active", System.Data.SqlDbType.Bit, 1, "Active"), New System.Data.SqlClient.SqlParameter("@OnGoing", System.Data.SqlDbType.Bit, 1, "OnGoing"), New System.Data.SqlClient.SqlParameter("@StartDate", System.Data.SqlDbType.DateTime, 8, "StartDate"), New System.Data.SqlClient.SqlParameter("@EndDate", System.Data.SqlDbType.DateTime, 8, "EndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@AssignedTo", System.Data.SqlDbType.NVarChar, 50, "AssignedTo"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@IsPublic", System.Data.SqlDbType.Bit, 1, "IsPublic"), New System.Data.SqlClient.SqlParameter("@MeetAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetAddress1"), New System.Data.SqlClient.SqlParameter("@MeetAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetAddress2"), New System.Data.SqlClient.SqlParameter("@MeetCity", System.Data.SqlDbType.NVarChar, 100, "MeetCity"), New System.Data.SqlClient.SqlParameter("@MeetState", System.Data.SqlDbType.NVarChar, 50, "MeetState"), New System.Data.SqlClient.SqlParameter("@MeetZip", System.Data.SqlDbType.NVarChar, 20, "MeetZip"), New System.Data.SqlClient.SqlParameter("@MeetZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetZipExt"), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Active", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Active", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AffCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AffCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AssignedTo", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AssignedTo", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_EndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IsPublic", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPublic", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetState", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZip", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_OnGoing", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OnGoing", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_StartDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID")})
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(588, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 16)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "Committee ID"
        '
        'lblCommitteeID
        '
        Me.lblCommitteeID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCommitteeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsCommittee1, "Committee.CommitteeID", True))
        Me.lblCommitteeID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommitteeID.Location = New System.Drawing.Point(704, 32)
        Me.lblCommitteeID.Name = "lblCommitteeID"
        Me.lblCommitteeID.Size = New System.Drawing.Size(64, 16)
        Me.lblCommitteeID.TabIndex = 81
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(536, 26)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(32, 22)
        Me.txtSQL.TabIndex = 82
        Me.txtSQL.Visible = False
        '
        'daCommitteeMembersAndProfiles
        '
        Me.daCommitteeMembersAndProfiles.SelectCommand = Me.SqlSelectCommand2
        Me.daCommitteeMembersAndProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMember", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CommitteeMemberID", "CommitteeMemberID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Active", "Active"), New System.Data.Common.DataColumnMapping("MemberSince", "MemberSince"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = resources.GetString("SqlSelectCommand2.CommandText")
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'daCommitteeMeeting
        '
        Me.daCommitteeMeeting.DeleteCommand = Me.SqlDeleteCommand2
        Me.daCommitteeMeeting.InsertCommand = Me.SqlInsertCommand2
        Me.daCommitteeMeeting.SelectCommand = Me.SqlSelectCommand3
        Me.daCommitteeMeeting.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMeeting", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MeetingID", "MeetingID"), New System.Data.Common.DataColumnMapping("CommitteeID", "CommitteeID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Purpose", "Purpose"), New System.Data.Common.DataColumnMapping("MeetingDate", "MeetingDate"), New System.Data.Common.DataColumnMapping("MeetingTime", "MeetingTime"), New System.Data.Common.DataColumnMapping("MeetingAgenda", "MeetingAgenda"), New System.Data.Common.DataColumnMapping("MeetingMinutes", "MeetingMinutes"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("MeetingAddress1", "MeetingAddress1"), New System.Data.Common.DataColumnMapping("MeetingAddress2", "MeetingAddress2"), New System.Data.Common.DataColumnMapping("MeetingCity", "MeetingCity"), New System.Data.Common.DataColumnMapping("MeetingState", "MeetingState"), New System.Data.Common.DataColumnMapping("MeetingZip", "MeetingZip"), New System.Data.Common.DataColumnMapping("MeetingZipExt", "MeetingZipExt"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daCommitteeMeeting.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = resources.GetString("SqlDeleteCommand2.CommandText")
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_MeetingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingState", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZip", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = resources.GetString("SqlInsertCommand2.CommandText")
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Purpose", System.Data.SqlDbType.NVarChar, 1073741823, "Purpose"), New System.Data.SqlClient.SqlParameter("@MeetingDate", System.Data.SqlDbType.DateTime, 8, "MeetingDate"), New System.Data.SqlClient.SqlParameter("@MeetingTime", System.Data.SqlDbType.NVarChar, 50, "MeetingTime"), New System.Data.SqlClient.SqlParameter("@MeetingAgenda", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingAgenda"), New System.Data.SqlClient.SqlParameter("@MeetingMinutes", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingMinutes"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress1"), New System.Data.SqlClient.SqlParameter("@MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress2"), New System.Data.SqlClient.SqlParameter("@MeetingCity", System.Data.SqlDbType.NVarChar, 100, "MeetingCity"), New System.Data.SqlClient.SqlParameter("@MeetingState", System.Data.SqlDbType.NVarChar, 10, "MeetingState"), New System.Data.SqlClient.SqlParameter("@MeetingZip", System.Data.SqlDbType.NVarChar, 10, "MeetingZip"), New System.Data.SqlClient.SqlParameter("@MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetingZipExt"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = resources.GetString("SqlSelectCommand3.CommandText")
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@CommitteeID", System.Data.SqlDbType.Int, 4, "CommitteeID"), New System.Data.SqlClient.SqlParameter("@Title", System.Data.SqlDbType.NVarChar, 254, "Title"), New System.Data.SqlClient.SqlParameter("@Purpose", System.Data.SqlDbType.NVarChar, 1073741823, "Purpose"), New System.Data.SqlClient.SqlParameter("@MeetingDate", System.Data.SqlDbType.DateTime, 8, "MeetingDate"), New System.Data.SqlClient.SqlParameter("@MeetingTime", System.Data.SqlDbType.NVarChar, 50, "MeetingTime"), New System.Data.SqlClient.SqlParameter("@MeetingAgenda", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingAgenda"), New System.Data.SqlClient.SqlParameter("@MeetingMinutes", System.Data.SqlDbType.NVarChar, 1073741823, "MeetingMinutes"), New System.Data.SqlClient.SqlParameter("@Notes", System.Data.SqlDbType.NVarChar, 1073741823, "Notes"), New System.Data.SqlClient.SqlParameter("@MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress1"), New System.Data.SqlClient.SqlParameter("@MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, "MeetingAddress2"), New System.Data.SqlClient.SqlParameter("@MeetingCity", System.Data.SqlDbType.NVarChar, 100, "MeetingCity"), New System.Data.SqlClient.SqlParameter("@MeetingState", System.Data.SqlDbType.NVarChar, 10, "MeetingState"), New System.Data.SqlClient.SqlParameter("@MeetingZip", System.Data.SqlDbType.NVarChar, 10, "MeetingZip"), New System.Data.SqlClient.SqlParameter("@MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, "MeetingZipExt"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_MeetingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_CommitteeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommitteeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress1", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress1", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingAddress2", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingAddress2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingCity", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingCity", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingState", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingState", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingTime", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingTime", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZip", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZip", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MeetingZipExt", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MeetingZipExt", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Title", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Title", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@MeetingID", System.Data.SqlDbType.Int, 4, "MeetingID")})
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "New Member"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "View Selected Member(s)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Delete Selected Member(s)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "Email Selected Committee Member(s)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 5
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 6
        Me.MenuItem10.Text = "View Selected Member(s) Profile"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "New Meeting"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Delete Selected Meeting(s)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "View Selected Meeting(s)"
        '
        'frmCommitteeMain
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.lblCommitteeID)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.ddProfileNavigator)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCommitteeMain"
        Me.Text = "Committee Main"
        CType(Me.DsCommittee1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.dgCommitteeMembers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCommitteeMembersAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgMeetings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCommitteeMeeting1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
