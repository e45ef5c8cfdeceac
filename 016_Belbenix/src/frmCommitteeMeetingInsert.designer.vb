<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCommitteeMeetingInsert
	Inherits WC_WindowsForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtNotes As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents txtZipExt As System.Windows.Forms.TextBox
	Friend WithEvents txtZip As System.Windows.Forms.TextBox
	Friend WithEvents ddState As System.Windows.Forms.ComboBox
	Friend WithEvents txtCity As System.Windows.Forms.TextBox
	Friend WithEvents lblAddress1 As System.Windows.Forms.Label
	Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
	Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
	Friend WithEvents lblZip As System.Windows.Forms.Label
	Friend WithEvents lblCity As System.Windows.Forms.Label
	Friend WithEvents lblDash As System.Windows.Forms.Label
	Friend WithEvents lblZipExt As System.Windows.Forms.Label
	Friend WithEvents lblState As System.Windows.Forms.Label
	Friend WithEvents lblAddress2 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtPurpose As System.Windows.Forms.TextBox
    Friend WithEvents dteMeetingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtMeetingTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents daCommitteeMembersAndProfiles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsCommitteeMembersAndProfiles2 As dsCommitteeMembersAndProfiles
    Friend WithEvents txtCommitteeID As System.Windows.Forms.TextBox
    Friend WithEvents txtMeetingID As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents daAttendeesAndProfiles As SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As SqlClient.SqlCommand
    Friend WithEvents DsAttendeesAndProfiles1 As dsAttendeesAndProfiles
    Friend WithEvents txtAgenda As TextBox
    Friend WithEvents txtMinutes As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdNewMeeting As Button

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommitteeMeetingInsert))
		Me.txtTitle = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtPurpose = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdDone = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.dteMeetingDate = New System.Windows.Forms.DateTimePicker()
		Me.Label5 = New System.Windows.Forms.Label()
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
		Me.Label9 = New System.Windows.Forms.Label()
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.txtMeetingTime = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.txtAgenda = New System.Windows.Forms.TextBox()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.txtMinutes = New System.Windows.Forms.TextBox()
		Me.DsCommitteeMembersAndProfiles2 = New dsCommitteeMembersAndProfiles()
		Me.DsAttendeesAndProfiles1 = New dsAttendeesAndProfiles()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtMeetingID = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtCommitteeID = New System.Windows.Forms.TextBox()
		Me.daCommitteeMembersAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
		Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
		Me.daAttendeesAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
		Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.cmdNewMeeting = New System.Windows.Forms.Button()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.GroupBox1.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		CType(Me.DsCommitteeMembersAndProfiles2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsAttendeesAndProfiles1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtTitle
		'
		Me.txtTitle.Location = New System.Drawing.Point(8, 24)
		Me.txtTitle.MaxLength = 254
		Me.txtTitle.Name = "txtTitle"
		Me.txtTitle.Size = New System.Drawing.Size(728, 26)
		Me.txtTitle.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(224, 16)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Meeting Title"
		'
		'txtPurpose
		'
		Me.txtPurpose.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
		Me.txtPurpose.Location = New System.Drawing.Point(8, 104)
		Me.txtPurpose.MaxLength = 3000
		Me.txtPurpose.Multiline = True
		Me.txtPurpose.Name = "txtPurpose"
		Me.txtPurpose.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPurpose.Size = New System.Drawing.Size(728, 88)
		Me.txtPurpose.TabIndex = 4
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 88)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(224, 16)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Meeting Purpose"
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(20, 9)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(112, 23)
		Me.cmdSave.TabIndex = 6
		Me.cmdSave.Text = "Save"
		'
		'cmdDone
		'
		Me.cmdDone.Location = New System.Drawing.Point(138, 9)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.Size = New System.Drawing.Size(112, 23)
		Me.cmdDone.TabIndex = 7
		Me.cmdDone.Text = "Done"
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(380, 9)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(112, 23)
		Me.cmdCancel.TabIndex = 8
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Visible = False
		'
		'dteMeetingDate
		'
		Me.dteMeetingDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.dteMeetingDate.Location = New System.Drawing.Point(8, 64)
		Me.dteMeetingDate.Name = "dteMeetingDate"
		Me.dteMeetingDate.Size = New System.Drawing.Size(120, 26)
		Me.dteMeetingDate.TabIndex = 11
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(8, 48)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(128, 16)
		Me.Label5.TabIndex = 16
		Me.Label5.Text = "Meeting Date"
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(16, 360)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(224, 16)
		Me.Label8.TabIndex = 21
		Me.Label8.Text = "Notes (Internal)"
		'
		'txtNotes
		'
		Me.txtNotes.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
		Me.txtNotes.Location = New System.Drawing.Point(16, 376)
		Me.txtNotes.MaxLength = 3000
		Me.txtNotes.Multiline = True
		Me.txtNotes.Name = "txtNotes"
		Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtNotes.Size = New System.Drawing.Size(720, 61)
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
		Me.GroupBox1.Location = New System.Drawing.Point(8, 200)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(434, 152)
		Me.GroupBox1.TabIndex = 22
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Location Information"
		'
		'txtZipExt
		'
		Me.txtZipExt.Location = New System.Drawing.Point(364, 120)
		Me.txtZipExt.Name = "txtZipExt"
		Me.txtZipExt.Size = New System.Drawing.Size(48, 26)
		Me.txtZipExt.TabIndex = 99
		'
		'txtZip
		'
		Me.txtZip.Location = New System.Drawing.Point(232, 120)
		Me.txtZip.Name = "txtZip"
		Me.txtZip.Size = New System.Drawing.Size(107, 26)
		Me.txtZip.TabIndex = 98
		'
		'ddState
		'
		Me.ddState.Location = New System.Drawing.Point(144, 120)
		Me.ddState.Name = "ddState"
		Me.ddState.Size = New System.Drawing.Size(80, 26)
		Me.ddState.TabIndex = 97
		'
		'txtCity
		'
		Me.txtCity.Location = New System.Drawing.Point(16, 120)
		Me.txtCity.Name = "txtCity"
		Me.txtCity.Size = New System.Drawing.Size(112, 26)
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
		Me.txtAddress2.Location = New System.Drawing.Point(16, 80)
		Me.txtAddress2.Name = "txtAddress2"
		Me.txtAddress2.Size = New System.Drawing.Size(396, 26)
		Me.txtAddress2.TabIndex = 95
		'
		'txtAddress1
		'
		Me.txtAddress1.Location = New System.Drawing.Point(16, 40)
		Me.txtAddress1.Name = "txtAddress1"
		Me.txtAddress1.Size = New System.Drawing.Size(396, 26)
		Me.txtAddress1.TabIndex = 94
		'
		'lblZip
		'
		Me.lblZip.Location = New System.Drawing.Point(232, 104)
		Me.lblZip.Name = "lblZip"
		Me.lblZip.Size = New System.Drawing.Size(114, 16)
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
		Me.lblDash.Location = New System.Drawing.Point(348, 120)
		Me.lblDash.Name = "lblDash"
		Me.lblDash.Size = New System.Drawing.Size(16, 16)
		Me.lblDash.TabIndex = 102
		Me.lblDash.Text = "__"
		Me.lblDash.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblZipExt
		'
		Me.lblZipExt.Location = New System.Drawing.Point(364, 104)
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
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(9, 5)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(224, 16)
		Me.Label9.TabIndex = 23
		Me.Label9.Text = "NEW COMMITTEE MEETING"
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
		'txtMeetingTime
		'
		Me.txtMeetingTime.Location = New System.Drawing.Point(144, 64)
		Me.txtMeetingTime.Name = "txtMeetingTime"
		Me.txtMeetingTime.Size = New System.Drawing.Size(112, 26)
		Me.txtMeetingTime.TabIndex = 97
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(144, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(128, 16)
		Me.Label2.TabIndex = 98
		Me.Label2.Text = "Meeting Time"
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabControl1.Location = New System.Drawing.Point(0, 36)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(772, 477)
		Me.TabControl1.TabIndex = 99
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.txtNotes)
		Me.TabPage1.Controls.Add(Me.Label2)
		Me.TabPage1.Controls.Add(Me.dteMeetingDate)
		Me.TabPage1.Controls.Add(Me.GroupBox1)
		Me.TabPage1.Controls.Add(Me.Label5)
		Me.TabPage1.Controls.Add(Me.txtTitle)
		Me.TabPage1.Controls.Add(Me.txtPurpose)
		Me.TabPage1.Controls.Add(Me.Label3)
		Me.TabPage1.Controls.Add(Me.Label8)
		Me.TabPage1.Controls.Add(Me.Label1)
		Me.TabPage1.Controls.Add(Me.txtMeetingTime)
		Me.TabPage1.Location = New System.Drawing.Point(4, 27)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(764, 446)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Meeting Info"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.txtAgenda)
		Me.TabPage2.Location = New System.Drawing.Point(4, 25)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(764, 467)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Meeting Agenda"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'txtAgenda
		'
		Me.txtAgenda.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtAgenda.Location = New System.Drawing.Point(0, 0)
		Me.txtAgenda.Multiline = True
		Me.txtAgenda.Name = "txtAgenda"
		Me.txtAgenda.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtAgenda.Size = New System.Drawing.Size(764, 467)
		Me.txtAgenda.TabIndex = 0
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.txtMinutes)
		Me.TabPage3.Location = New System.Drawing.Point(4, 25)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(764, 467)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Meeting Minutes"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'txtMinutes
		'
		Me.txtMinutes.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtMinutes.Location = New System.Drawing.Point(0, 0)
		Me.txtMinutes.Multiline = True
		Me.txtMinutes.Name = "txtMinutes"
		Me.txtMinutes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtMinutes.Size = New System.Drawing.Size(764, 467)
		Me.txtMinutes.TabIndex = 1
		'
		'DsCommitteeMembersAndProfiles2
		'
		Me.DsCommitteeMembersAndProfiles2.DataSetName = "dsCommitteeMembersAndProfiles"
		Me.DsCommitteeMembersAndProfiles2.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsCommitteeMembersAndProfiles2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'DsAttendeesAndProfiles1
		'
		Me.DsAttendeesAndProfiles1.DataSetName = "dsAttendeesAndProfiles"
		Me.DsAttendeesAndProfiles1.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsAttendeesAndProfiles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'Label6
		'
		Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.Label6.Location = New System.Drawing.Point(556, 13)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(94, 16)
		Me.Label6.TabIndex = 109
		Me.Label6.Text = "Meeting ID"
		Me.Label6.Visible = False
		'
		'txtMeetingID
		'
		Me.txtMeetingID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.txtMeetingID.Location = New System.Drawing.Point(656, 10)
		Me.txtMeetingID.Name = "txtMeetingID"
		Me.txtMeetingID.ReadOnly = True
		Me.txtMeetingID.Size = New System.Drawing.Size(112, 26)
		Me.txtMeetingID.TabIndex = 110
		Me.txtMeetingID.Visible = False
		'
		'Label4
		'
		Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.Label4.Location = New System.Drawing.Point(546, 9)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(104, 16)
		Me.Label4.TabIndex = 107
		Me.Label4.Text = "Committee ID"
		'
		'txtCommitteeID
		'
		Me.txtCommitteeID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.txtCommitteeID.Location = New System.Drawing.Point(649, 5)
		Me.txtCommitteeID.Name = "txtCommitteeID"
		Me.txtCommitteeID.ReadOnly = True
		Me.txtCommitteeID.Size = New System.Drawing.Size(112, 26)
		Me.txtCommitteeID.TabIndex = 108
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
		'daAttendeesAndProfiles
		'
		Me.daAttendeesAndProfiles.SelectCommand = Me.SqlSelectCommand1
		Me.daAttendeesAndProfiles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CommitteeMeetingAttendee", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AttendeeID", "AttendeeID"), New System.Data.Common.DataColumnMapping("MeetingID", "MeetingID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("ProfileId1", "ProfileId1"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Mi", "Mi"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("County", "County"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("WorkPhone", "WorkPhone"), New System.Data.Common.DataColumnMapping("PhoneDefault", "PhoneDefault"), New System.Data.Common.DataColumnMapping("HomePhone", "HomePhone"), New System.Data.Common.DataColumnMapping("CellPhone", "CellPhone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Website", "Website"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("Prospect", "Prospect"), New System.Data.Common.DataColumnMapping("Employee", "Employee"), New System.Data.Common.DataColumnMapping("Vendor", "Vendor"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("EmployeesFT", "EmployeesFT"), New System.Data.Common.DataColumnMapping("EmployeesPT", "EmployeesPT"), New System.Data.Common.DataColumnMapping("NAICSCode", "NAICSCode"), New System.Data.Common.DataColumnMapping("SicCode", "SicCode"), New System.Data.Common.DataColumnMapping("Referredby", "Referredby"), New System.Data.Common.DataColumnMapping("SalFormal", "SalFormal"), New System.Data.Common.DataColumnMapping("SalInformal", "SalInformal"), New System.Data.Common.DataColumnMapping("SalMailLabel", "SalMailLabel"), New System.Data.Common.DataColumnMapping("Sal4", "Sal4"), New System.Data.Common.DataColumnMapping("Sal5", "Sal5"), New System.Data.Common.DataColumnMapping("Sal6", "Sal6"), New System.Data.Common.DataColumnMapping("Gender", "Gender"), New System.Data.Common.DataColumnMapping("SSN", "SSN"), New System.Data.Common.DataColumnMapping("TaxID", "TaxID"), New System.Data.Common.DataColumnMapping("BirthDate", "BirthDate"), New System.Data.Common.DataColumnMapping("DateCreated1", "DateCreated1"), New System.Data.Common.DataColumnMapping("DateChanged1", "DateChanged1"), New System.Data.Common.DataColumnMapping("UC1", "UC1"), New System.Data.Common.DataColumnMapping("UC2", "UC2"), New System.Data.Common.DataColumnMapping("UC3", "UC3"), New System.Data.Common.DataColumnMapping("UC4", "UC4"), New System.Data.Common.DataColumnMapping("UC5", "UC5"), New System.Data.Common.DataColumnMapping("UC6", "UC6"), New System.Data.Common.DataColumnMapping("UC7", "UC7"), New System.Data.Common.DataColumnMapping("UC8", "UC8"), New System.Data.Common.DataColumnMapping("UC9", "UC9"), New System.Data.Common.DataColumnMapping("UC10", "UC10"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("Password", "Password"), New System.Data.Common.DataColumnMapping("PreferedContact", "PreferedContact"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("DateInactive", "DateInactive"), New System.Data.Common.DataColumnMapping("CustStatus", "CustStatus"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("AssignedTo", "AssignedTo"), New System.Data.Common.DataColumnMapping("BillManually", "BillManually"), New System.Data.Common.DataColumnMapping("PreferredPaymentMethod", "PreferredPaymentMethod"), New System.Data.Common.DataColumnMapping("CreditRating", "CreditRating"), New System.Data.Common.DataColumnMapping("DBA", "DBA")})})
		'
		'SqlSelectCommand1
		'
		Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
		Me.SqlSelectCommand1.Connection = Me.SqlConnection1
		'
		'cmdNewMeeting
		'
		Me.cmdNewMeeting.Location = New System.Drawing.Point(262, 9)
		Me.cmdNewMeeting.Name = "cmdNewMeeting"
		Me.cmdNewMeeting.Size = New System.Drawing.Size(112, 23)
		Me.cmdNewMeeting.TabIndex = 109
		Me.cmdNewMeeting.Text = "New Meeting"
		Me.cmdNewMeeting.Visible = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.cmdSave)
		Me.Panel1.Controls.Add(Me.cmdDone)
		Me.Panel1.Controls.Add(Me.cmdNewMeeting)
		Me.Panel1.Controls.Add(Me.cmdCancel)
		Me.Panel1.Controls.Add(Me.txtMeetingID)
		Me.Panel1.Controls.Add(Me.Label6)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 513)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(772, 41)
		Me.Panel1.TabIndex = 111
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.txtCommitteeID)
		Me.Panel2.Controls.Add(Me.Label9)
		Me.Panel2.Controls.Add(Me.Label4)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel2.Location = New System.Drawing.Point(0, 0)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(772, 36)
		Me.Panel2.TabIndex = 112
		'
		'frmCommitteeMeetingInsert
		'
		Me.ClientSize = New System.Drawing.Size(772, 554)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Panel2)
		Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Name = "frmCommitteeMeetingInsert"
		Me.Text = "New Committee Meeting"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage2.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage3.PerformLayout()
		CType(Me.DsCommitteeMembersAndProfiles2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsAttendeesAndProfiles1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
