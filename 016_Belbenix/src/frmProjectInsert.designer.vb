<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectInsert
	Inherits WC_WindowsForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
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

	Friend WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtProjectName As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents lblUser As System.Windows.Forms.Label
	Friend WithEvents DsUserPickList2 As Belbenix.dsUserPickList
	Friend WithEvents DsUserPickList4 As Belbenix.dsUserPickList
	Friend WithEvents DsUserPickList3 As Belbenix.dsUserPickList
	Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
	Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
	Friend WithEvents cmdNone As System.Windows.Forms.Button
	Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
	Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents txtProfileID As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents ddProjectType As System.Windows.Forms.ComboBox
	Friend WithEvents chkStarted As System.Windows.Forms.CheckBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents dteDateCompleted As System.Windows.Forms.DateTimePicker
	Friend WithEvents dteDateStarted As System.Windows.Forms.DateTimePicker
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtDescr As System.Windows.Forms.TextBox
	Friend WithEvents txtNotesA As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtNotesB As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents txtNotesC As System.Windows.Forms.TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdDone As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents ddAssignedTo As System.Windows.Forms.ComboBox
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
	Friend WithEvents txtCustom1 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents txtCustom2 As System.Windows.Forms.TextBox
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents txtCustom3 As System.Windows.Forms.TextBox
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents txtCustom4 As System.Windows.Forms.TextBox
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents txtCustom5 As System.Windows.Forms.TextBox
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents txtCustom10 As System.Windows.Forms.TextBox
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents txtCustom9 As System.Windows.Forms.TextBox
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents txtCustom8 As System.Windows.Forms.TextBox
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents txtCustom7 As System.Windows.Forms.TextBox
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents txtCustom6 As System.Windows.Forms.TextBox
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents txtEventID As System.Windows.Forms.TextBox
	Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
	Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dteEstimatedStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteOriginalDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddMainContact As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtInternalStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPublicStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents dteDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ddProjectStatus As System.Windows.Forms.ComboBox

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjectInsert))
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtProjectName = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.lblUser = New System.Windows.Forms.Label()
		Me.ddAssignedTo = New System.Windows.Forms.ComboBox()
		Me.DsUserPickList1 = New Belbenix.dsUserPickList()
		Me.DsUserPickList2 = New Belbenix.dsUserPickList()
		Me.DsUserPickList4 = New Belbenix.dsUserPickList()
		Me.DsUserPickList3 = New Belbenix.dsUserPickList()
		Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
		Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
		Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
		Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
		Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
		Me.cmdNone = New System.Windows.Forms.Button()
		Me.txtProfileName = New System.Windows.Forms.TextBox()
		Me.cmdProfileLookUp = New System.Windows.Forms.Button()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtProfileID = New System.Windows.Forms.TextBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.ddProjectType = New System.Windows.Forms.ComboBox()
		Me.chkStarted = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.dteDateCompleted = New System.Windows.Forms.DateTimePicker()
		Me.dteDateStarted = New System.Windows.Forms.DateTimePicker()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
		Me.chkCompleted = New System.Windows.Forms.CheckBox()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.txtDescr = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.TabPage5 = New System.Windows.Forms.TabPage()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.txtCustom10 = New System.Windows.Forms.TextBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.txtCustom9 = New System.Windows.Forms.TextBox()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.txtCustom8 = New System.Windows.Forms.TextBox()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.txtCustom7 = New System.Windows.Forms.TextBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.txtCustom6 = New System.Windows.Forms.TextBox()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.txtCustom5 = New System.Windows.Forms.TextBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.txtCustom4 = New System.Windows.Forms.TextBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.txtCustom3 = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.txtCustom2 = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtCustom1 = New System.Windows.Forms.TextBox()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.txtNotesA = New System.Windows.Forms.TextBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.txtNotesB = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.TabPage4 = New System.Windows.Forms.TabPage()
		Me.txtNotesC = New System.Windows.Forms.TextBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.TabPage6 = New System.Windows.Forms.TabPage()
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.txtPublicStatus = New System.Windows.Forms.TextBox()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.txtInternalStatus = New System.Windows.Forms.TextBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.dteEstimatedStartDate = New System.Windows.Forms.DateTimePicker()
		Me.dteOriginalDateDue = New System.Windows.Forms.DateTimePicker()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdDone = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.ddSoldBy = New System.Windows.Forms.ComboBox()
		Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Label23 = New System.Windows.Forms.Label()
		Me.txtEventID = New System.Windows.Forms.TextBox()
		Me.ddMainContact = New System.Windows.Forms.ComboBox()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.ddProjectStatus = New System.Windows.Forms.ComboBox()
		CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsUserPickList4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsUserPickList3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.TabPage6.SuspendLayout()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 32)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(100, 16)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Project Name"
		'
		'txtProjectName
		'
		Me.HelpProvider1.SetHelpKeyword(Me.txtProjectName, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.txtProjectName, System.Windows.Forms.HelpNavigator.Topic)
		Me.txtProjectName.Location = New System.Drawing.Point(8, 48)
		Me.txtProjectName.Name = "txtProjectName"
		Me.HelpProvider1.SetShowHelp(Me.txtProjectName, True)
		Me.txtProjectName.Size = New System.Drawing.Size(592, 22)
		Me.txtProjectName.TabIndex = 4
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(8, 8)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(168, 16)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "NEW PROJECT"
		'
		'lblUser
		'
		Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUser.Location = New System.Drawing.Point(8, 72)
		Me.lblUser.Name = "lblUser"
		Me.lblUser.Size = New System.Drawing.Size(120, 16)
		Me.lblUser.TabIndex = 39
		Me.lblUser.Text = "Assigned To"
		'
		'ddAssignedTo
		'
		Me.ddAssignedTo.DataSource = Me.DsUserPickList1
		Me.ddAssignedTo.DisplayMember = "Users.UserName"
		Me.ddAssignedTo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HelpProvider1.SetHelpKeyword(Me.ddAssignedTo, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.ddAssignedTo, System.Windows.Forms.HelpNavigator.Topic)
		Me.ddAssignedTo.ItemHeight = 14
		Me.ddAssignedTo.Location = New System.Drawing.Point(8, 88)
		Me.ddAssignedTo.Name = "ddAssignedTo"
		Me.HelpProvider1.SetShowHelp(Me.ddAssignedTo, True)
		Me.ddAssignedTo.Size = New System.Drawing.Size(176, 22)
		Me.ddAssignedTo.TabIndex = 38
		Me.ddAssignedTo.ValueMember = "Users.UserNum"
		'
		'DsUserPickList1
		'
		Me.DsUserPickList1.DataSetName = "dsUserPickList"
		Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'DsUserPickList2
		'
		Me.DsUserPickList2.DataSetName = "dsUserPickList"
		Me.DsUserPickList2.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsUserPickList2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'DsUserPickList4
		'
		Me.DsUserPickList4.DataSetName = "dsUserPickList"
		Me.DsUserPickList4.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsUserPickList4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'DsUserPickList3
		'
		Me.DsUserPickList3.DataSetName = "dsUserPickList"
		Me.DsUserPickList3.Locale = New System.Globalization.CultureInfo("en-US")
		Me.DsUserPickList3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
		'
		'daUserPickList
		'
		Me.daUserPickList.DeleteCommand = Me.SqlDeleteCommand12
		Me.daUserPickList.InsertCommand = Me.SqlInsertCommand21
		Me.daUserPickList.SelectCommand = Me.SqlSelectCommand25
		Me.daUserPickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Username", "Username"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum")})})
		Me.daUserPickList.UpdateCommand = Me.SqlUpdateCommand12
		'
		'SqlDeleteCommand12
		'
		Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_UserName OR @Original_UserName IS NULL AND UserName IS NULL)"
		Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
		Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
		Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
		'
		'SqlInsertCommand21
		'
		Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Users WHERE (UserNum = @@IDENTITY)"
		Me.SqlInsertCommand21.Connection = Me.SqlConnection1
		Me.SqlInsertCommand21.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName")})
		'
		'SqlSelectCommand25
		'
		Me.SqlSelectCommand25.CommandText = "SELECT UserName, UserNum FROM Users"
		Me.SqlSelectCommand25.Connection = Me.SqlConnection1
		'
		'SqlUpdateCommand12
		'
		Me.SqlUpdateCommand12.CommandText = resources.GetString("SqlUpdateCommand12.CommandText")
		Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
		Me.SqlUpdateCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
		'
		'cmdNone
		'
		Me.cmdNone.Location = New System.Drawing.Point(144, 128)
		Me.cmdNone.Name = "cmdNone"
		Me.cmdNone.Size = New System.Drawing.Size(48, 23)
		Me.cmdNone.TabIndex = 60
		Me.cmdNone.Text = "None"
		'
		'txtProfileName
		'
		Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtProfileName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProfileName.Location = New System.Drawing.Point(216, 128)
		Me.txtProfileName.Name = "txtProfileName"
		Me.txtProfileName.ReadOnly = True
		Me.txtProfileName.Size = New System.Drawing.Size(560, 15)
		Me.txtProfileName.TabIndex = 63
		'
		'cmdProfileLookUp
		'
		Me.cmdProfileLookUp.Location = New System.Drawing.Point(104, 128)
		Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
		Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
		Me.cmdProfileLookUp.TabIndex = 59
		Me.cmdProfileLookUp.Text = "..."
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(8, 112)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(64, 16)
		Me.Label5.TabIndex = 62
		Me.Label5.Text = "Profile ID"
		'
		'txtProfileID
		'
		Me.txtProfileID.Location = New System.Drawing.Point(8, 128)
		Me.txtProfileID.Name = "txtProfileID"
		Me.txtProfileID.ReadOnly = True
		Me.txtProfileID.Size = New System.Drawing.Size(96, 22)
		Me.txtProfileID.TabIndex = 61
		Me.txtProfileID.Text = "0"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(208, 72)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(176, 16)
		Me.Label11.TabIndex = 73
		Me.Label11.Text = "Project Type"
		'
		'ddProjectType
		'
		Me.ddProjectType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HelpProvider1.SetHelpKeyword(Me.ddProjectType, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.ddProjectType, System.Windows.Forms.HelpNavigator.Topic)
		Me.ddProjectType.ItemHeight = 14
		Me.ddProjectType.Location = New System.Drawing.Point(208, 88)
		Me.ddProjectType.Name = "ddProjectType"
		Me.HelpProvider1.SetShowHelp(Me.ddProjectType, True)
		Me.ddProjectType.Size = New System.Drawing.Size(392, 22)
		Me.ddProjectType.TabIndex = 72
		'
		'chkStarted
		'
		Me.chkStarted.Location = New System.Drawing.Point(8, 24)
		Me.chkStarted.Name = "chkStarted"
		Me.chkStarted.Size = New System.Drawing.Size(80, 24)
		Me.chkStarted.TabIndex = 75
		Me.chkStarted.Text = "Started"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(458, 8)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(120, 16)
		Me.Label6.TabIndex = 79
		Me.Label6.Text = "Date Completed"
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(88, 8)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(120, 16)
		Me.Label9.TabIndex = 80
		Me.Label9.Text = "Date Started"
		'
		'dteDateCompleted
		'
		Me.dteDateCompleted.Checked = False
		Me.dteDateCompleted.Enabled = False
		Me.dteDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.HelpProvider1.SetHelpKeyword(Me.dteDateCompleted, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.dteDateCompleted, System.Windows.Forms.HelpNavigator.Topic)
		Me.dteDateCompleted.Location = New System.Drawing.Point(458, 24)
		Me.dteDateCompleted.Name = "dteDateCompleted"
		Me.HelpProvider1.SetShowHelp(Me.dteDateCompleted, True)
		Me.dteDateCompleted.Size = New System.Drawing.Size(120, 22)
		Me.dteDateCompleted.TabIndex = 77
		'
		'dteDateStarted
		'
		Me.dteDateStarted.Checked = False
		Me.dteDateStarted.Enabled = False
		Me.dteDateStarted.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.HelpProvider1.SetHelpKeyword(Me.dteDateStarted, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.dteDateStarted, System.Windows.Forms.HelpNavigator.Topic)
		Me.dteDateStarted.Location = New System.Drawing.Point(88, 24)
		Me.dteDateStarted.Name = "dteDateStarted"
		Me.HelpProvider1.SetShowHelp(Me.dteDateStarted, True)
		Me.dteDateStarted.Size = New System.Drawing.Size(120, 22)
		Me.dteDateStarted.TabIndex = 78
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.dteDateDue)
		Me.GroupBox1.Controls.Add(Me.chkCompleted)
		Me.GroupBox1.Controls.Add(Me.dteDateStarted)
		Me.GroupBox1.Controls.Add(Me.dteDateCompleted)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.chkStarted)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 202)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(584, 56)
		Me.GroupBox1.TabIndex = 83
		Me.GroupBox1.TabStop = False
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(214, 8)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(93, 16)
		Me.Label7.TabIndex = 84
		Me.Label7.Text = "Date Due"
		'
		'dteDateDue
		'
		Me.dteDateDue.Enabled = False
		Me.dteDateDue.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.HelpProvider1.SetHelpKeyword(Me.dteDateDue, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.dteDateDue, System.Windows.Forms.HelpNavigator.Topic)
		Me.dteDateDue.Location = New System.Drawing.Point(214, 24)
		Me.dteDateDue.Name = "dteDateDue"
		Me.HelpProvider1.SetShowHelp(Me.dteDateDue, True)
		Me.dteDateDue.Size = New System.Drawing.Size(120, 22)
		Me.dteDateDue.TabIndex = 83
		'
		'chkCompleted
		'
		Me.chkCompleted.Location = New System.Drawing.Point(354, 24)
		Me.chkCompleted.Name = "chkCompleted"
		Me.chkCompleted.Size = New System.Drawing.Size(96, 24)
		Me.chkCompleted.TabIndex = 81
		Me.chkCompleted.Text = "Completed"
		'
		'TabControl1
		'
		Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage5)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Controls.Add(Me.TabPage6)
		Me.HelpProvider1.SetHelpKeyword(Me.TabControl1, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.TabControl1, System.Windows.Forms.HelpNavigator.Topic)
		Me.TabControl1.Location = New System.Drawing.Point(0, 265)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.HelpProvider1.SetShowHelp(Me.TabControl1, True)
		Me.TabControl1.Size = New System.Drawing.Size(776, 233)
		Me.TabControl1.TabIndex = 84
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.txtDescr)
		Me.TabPage1.Controls.Add(Me.Label2)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(768, 206)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Description"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'txtDescr
		'
		Me.txtDescr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.HelpProvider1.SetHelpKeyword(Me.txtDescr, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.txtDescr, System.Windows.Forms.HelpNavigator.Topic)
		Me.txtDescr.Location = New System.Drawing.Point(8, 24)
		Me.txtDescr.Multiline = True
		Me.txtDescr.Name = "txtDescr"
		Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.HelpProvider1.SetShowHelp(Me.txtDescr, True)
		Me.txtDescr.Size = New System.Drawing.Size(744, 169)
		Me.txtDescr.TabIndex = 85
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(232, 16)
		Me.Label2.TabIndex = 86
		Me.Label2.Text = "Project Description"
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.Label18)
		Me.TabPage5.Controls.Add(Me.txtCustom10)
		Me.TabPage5.Controls.Add(Me.Label19)
		Me.TabPage5.Controls.Add(Me.txtCustom9)
		Me.TabPage5.Controls.Add(Me.Label20)
		Me.TabPage5.Controls.Add(Me.txtCustom8)
		Me.TabPage5.Controls.Add(Me.Label21)
		Me.TabPage5.Controls.Add(Me.txtCustom7)
		Me.TabPage5.Controls.Add(Me.Label22)
		Me.TabPage5.Controls.Add(Me.txtCustom6)
		Me.TabPage5.Controls.Add(Me.Label17)
		Me.TabPage5.Controls.Add(Me.txtCustom5)
		Me.TabPage5.Controls.Add(Me.Label16)
		Me.TabPage5.Controls.Add(Me.txtCustom4)
		Me.TabPage5.Controls.Add(Me.Label15)
		Me.TabPage5.Controls.Add(Me.txtCustom3)
		Me.TabPage5.Controls.Add(Me.Label14)
		Me.TabPage5.Controls.Add(Me.txtCustom2)
		Me.TabPage5.Controls.Add(Me.Label1)
		Me.TabPage5.Controls.Add(Me.txtCustom1)
		Me.TabPage5.Location = New System.Drawing.Point(4, 22)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Size = New System.Drawing.Size(768, 207)
		Me.TabPage5.TabIndex = 4
		Me.TabPage5.Text = "Custom Fields"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(360, 168)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(152, 16)
		Me.Label18.TabIndex = 19
		Me.Label18.Text = "Custom 10"
		'
		'txtCustom10
		'
		Me.txtCustom10.Location = New System.Drawing.Point(360, 184)
		Me.txtCustom10.Name = "txtCustom10"
		Me.txtCustom10.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom10.TabIndex = 18
		'
		'Label19
		'
		Me.Label19.Location = New System.Drawing.Point(360, 128)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(152, 16)
		Me.Label19.TabIndex = 17
		Me.Label19.Text = "Custom 9"
		'
		'txtCustom9
		'
		Me.txtCustom9.Location = New System.Drawing.Point(360, 144)
		Me.txtCustom9.Name = "txtCustom9"
		Me.txtCustom9.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom9.TabIndex = 16
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(360, 88)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(152, 16)
		Me.Label20.TabIndex = 15
		Me.Label20.Text = "Custom 8"
		'
		'txtCustom8
		'
		Me.txtCustom8.Location = New System.Drawing.Point(360, 104)
		Me.txtCustom8.Name = "txtCustom8"
		Me.txtCustom8.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom8.TabIndex = 14
		'
		'Label21
		'
		Me.Label21.Location = New System.Drawing.Point(360, 48)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(152, 16)
		Me.Label21.TabIndex = 13
		Me.Label21.Text = "Custom 7"
		'
		'txtCustom7
		'
		Me.txtCustom7.Location = New System.Drawing.Point(360, 64)
		Me.txtCustom7.Name = "txtCustom7"
		Me.txtCustom7.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom7.TabIndex = 12
		'
		'Label22
		'
		Me.Label22.Location = New System.Drawing.Point(360, 8)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(152, 16)
		Me.Label22.TabIndex = 11
		Me.Label22.Text = "Custom 6"
		'
		'txtCustom6
		'
		Me.txtCustom6.Location = New System.Drawing.Point(360, 24)
		Me.txtCustom6.Name = "txtCustom6"
		Me.txtCustom6.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom6.TabIndex = 10
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(16, 168)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(152, 16)
		Me.Label17.TabIndex = 9
		Me.Label17.Text = "Custom 5"
		'
		'txtCustom5
		'
		Me.txtCustom5.Location = New System.Drawing.Point(16, 184)
		Me.txtCustom5.Name = "txtCustom5"
		Me.txtCustom5.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom5.TabIndex = 8
		'
		'Label16
		'
		Me.Label16.Location = New System.Drawing.Point(16, 128)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(152, 16)
		Me.Label16.TabIndex = 7
		Me.Label16.Text = "Custom 4"
		'
		'txtCustom4
		'
		Me.txtCustom4.Location = New System.Drawing.Point(16, 144)
		Me.txtCustom4.Name = "txtCustom4"
		Me.txtCustom4.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom4.TabIndex = 6
		'
		'Label15
		'
		Me.Label15.Location = New System.Drawing.Point(16, 88)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(152, 16)
		Me.Label15.TabIndex = 5
		Me.Label15.Text = "Custom 3"
		'
		'txtCustom3
		'
		Me.txtCustom3.Location = New System.Drawing.Point(16, 104)
		Me.txtCustom3.Name = "txtCustom3"
		Me.txtCustom3.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom3.TabIndex = 4
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(16, 48)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(152, 16)
		Me.Label14.TabIndex = 3
		Me.Label14.Text = "Custom 2"
		'
		'txtCustom2
		'
		Me.txtCustom2.Location = New System.Drawing.Point(16, 64)
		Me.txtCustom2.Name = "txtCustom2"
		Me.txtCustom2.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom2.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(16, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(152, 16)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Custom 1"
		'
		'txtCustom1
		'
		Me.txtCustom1.Location = New System.Drawing.Point(16, 24)
		Me.txtCustom1.Name = "txtCustom1"
		Me.txtCustom1.Size = New System.Drawing.Size(320, 22)
		Me.txtCustom1.TabIndex = 0
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.txtNotesA)
		Me.TabPage2.Controls.Add(Me.Label8)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(768, 207)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Notes A"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'txtNotesA
		'
		Me.txtNotesA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNotesA.Location = New System.Drawing.Point(12, 26)
		Me.txtNotesA.Multiline = True
		Me.txtNotesA.Name = "txtNotesA"
		Me.txtNotesA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtNotesA.Size = New System.Drawing.Size(744, 221)
		Me.txtNotesA.TabIndex = 87
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(12, 10)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(232, 16)
		Me.Label8.TabIndex = 88
		Me.Label8.Text = "Notes A"
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.txtNotesB)
		Me.TabPage3.Controls.Add(Me.Label10)
		Me.TabPage3.Location = New System.Drawing.Point(4, 22)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(768, 207)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Notes B"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'txtNotesB
		'
		Me.txtNotesB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNotesB.Location = New System.Drawing.Point(12, 26)
		Me.txtNotesB.Multiline = True
		Me.txtNotesB.Name = "txtNotesB"
		Me.txtNotesB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtNotesB.Size = New System.Drawing.Size(744, 221)
		Me.txtNotesB.TabIndex = 87
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(12, 10)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(232, 16)
		Me.Label10.TabIndex = 88
		Me.Label10.Text = "Notes B"
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.txtNotesC)
		Me.TabPage4.Controls.Add(Me.Label12)
		Me.TabPage4.Location = New System.Drawing.Point(4, 22)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(768, 207)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "Notes C"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'txtNotesC
		'
		Me.txtNotesC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtNotesC.Location = New System.Drawing.Point(12, 26)
		Me.txtNotesC.Multiline = True
		Me.txtNotesC.Name = "txtNotesC"
		Me.txtNotesC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtNotesC.Size = New System.Drawing.Size(744, 221)
		Me.txtNotesC.TabIndex = 87
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(12, 10)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(232, 16)
		Me.Label12.TabIndex = 88
		Me.Label12.Text = "Notes C"
		'
		'TabPage6
		'
		Me.TabPage6.Controls.Add(Me.SplitContainer1)
		Me.TabPage6.Controls.Add(Me.Label24)
		Me.TabPage6.Controls.Add(Me.Label25)
		Me.TabPage6.Controls.Add(Me.dteEstimatedStartDate)
		Me.TabPage6.Controls.Add(Me.dteOriginalDateDue)
		Me.TabPage6.Location = New System.Drawing.Point(4, 22)
		Me.TabPage6.Name = "TabPage6"
		Me.TabPage6.Size = New System.Drawing.Size(768, 207)
		Me.TabPage6.TabIndex = 5
		Me.TabPage6.Text = "Details"
		Me.TabPage6.UseVisualStyleBackColor = True
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.SplitContainer1.Location = New System.Drawing.Point(8, 68)
		Me.SplitContainer1.Name = "SplitContainer1"
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.txtPublicStatus)
		Me.SplitContainer1.Panel1.Controls.Add(Me.Label26)
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtInternalStatus)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label28)
		Me.SplitContainer1.Size = New System.Drawing.Size(748, 134)
		Me.SplitContainer1.SplitterDistance = 356
		Me.SplitContainer1.TabIndex = 88
		'
		'txtPublicStatus
		'
		Me.txtPublicStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtPublicStatus.Location = New System.Drawing.Point(1, 28)
		Me.txtPublicStatus.Multiline = True
		Me.txtPublicStatus.Name = "txtPublicStatus"
		Me.txtPublicStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtPublicStatus.Size = New System.Drawing.Size(348, 99)
		Me.txtPublicStatus.TabIndex = 88
		'
		'Label26
		'
		Me.Label26.Location = New System.Drawing.Point(3, 9)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(184, 16)
		Me.Label26.TabIndex = 87
		Me.Label26.Text = "Public Project Status:"
		'
		'txtInternalStatus
		'
		Me.txtInternalStatus.AcceptsReturn = True
		Me.txtInternalStatus.AcceptsTab = True
		Me.txtInternalStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.HelpProvider1.SetHelpKeyword(Me.txtInternalStatus, "06_Tasks\062_Overviews\AboutTasks.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.txtInternalStatus, System.Windows.Forms.HelpNavigator.Topic)
		Me.txtInternalStatus.Location = New System.Drawing.Point(3, 28)
		Me.txtInternalStatus.Multiline = True
		Me.txtInternalStatus.Name = "txtInternalStatus"
		Me.txtInternalStatus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.HelpProvider1.SetShowHelp(Me.txtInternalStatus, True)
		Me.txtInternalStatus.Size = New System.Drawing.Size(383, 99)
		Me.txtInternalStatus.TabIndex = 91
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(3, 9)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(184, 16)
		Me.Label28.TabIndex = 89
		Me.Label28.Text = "Internal Project Status:"
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(4, 46)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(144, 14)
		Me.Label24.TabIndex = 85
		Me.Label24.Text = "Estimated Start Date:"
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.Location = New System.Drawing.Point(4, 14)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(123, 14)
		Me.Label25.TabIndex = 86
		Me.Label25.Text = "Original Date Due:"
		'
		'dteEstimatedStartDate
		'
		Me.dteEstimatedStartDate.Checked = False
		Me.dteEstimatedStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.HelpProvider1.SetHelpKeyword(Me.dteEstimatedStartDate, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.dteEstimatedStartDate, System.Windows.Forms.HelpNavigator.Topic)
		Me.dteEstimatedStartDate.Location = New System.Drawing.Point(154, 40)
		Me.dteEstimatedStartDate.Name = "dteEstimatedStartDate"
		Me.HelpProvider1.SetShowHelp(Me.dteEstimatedStartDate, True)
		Me.dteEstimatedStartDate.Size = New System.Drawing.Size(120, 22)
		Me.dteEstimatedStartDate.TabIndex = 1
		'
		'dteOriginalDateDue
		'
		Me.dteOriginalDateDue.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me.HelpProvider1.SetHelpKeyword(Me.dteOriginalDateDue, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.dteOriginalDateDue, System.Windows.Forms.HelpNavigator.Topic)
		Me.dteOriginalDateDue.Location = New System.Drawing.Point(154, 8)
		Me.dteOriginalDateDue.Name = "dteOriginalDateDue"
		Me.HelpProvider1.SetShowHelp(Me.dteOriginalDateDue, True)
		Me.dteOriginalDateDue.Size = New System.Drawing.Size(120, 22)
		Me.dteOriginalDateDue.TabIndex = 0
		'
		'cmdSave
		'
		Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdSave.Location = New System.Drawing.Point(8, 504)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(120, 23)
		Me.cmdSave.TabIndex = 85
		Me.cmdSave.Text = "Save"
		'
		'cmdDone
		'
		Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdDone.Location = New System.Drawing.Point(136, 504)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.Size = New System.Drawing.Size(120, 23)
		Me.cmdDone.TabIndex = 86
		Me.cmdDone.Text = "Done"
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.Location = New System.Drawing.Point(264, 504)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(120, 23)
		Me.cmdCancel.TabIndex = 87
		Me.cmdCancel.Text = "Cancel"
		'
		'Label13
		'
		Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(600, 210)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(128, 16)
		Me.Label13.TabIndex = 89
		Me.Label13.Text = "Sold By"
		'
		'ddSoldBy
		'
		Me.ddSoldBy.DataSource = Me.DsUserPickList2
		Me.ddSoldBy.DisplayMember = "Users.UserName"
		Me.ddSoldBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HelpProvider1.SetHelpKeyword(Me.ddSoldBy, "06_Tasks\061_Tasks\CreateNewProject.htm")
		Me.HelpProvider1.SetHelpNavigator(Me.ddSoldBy, System.Windows.Forms.HelpNavigator.Topic)
		Me.ddSoldBy.ItemHeight = 14
		Me.ddSoldBy.Location = New System.Drawing.Point(600, 226)
		Me.ddSoldBy.Name = "ddSoldBy"
		Me.HelpProvider1.SetShowHelp(Me.ddSoldBy, True)
		Me.ddSoldBy.Size = New System.Drawing.Size(160, 22)
		Me.ddSoldBy.TabIndex = 88
		Me.ddSoldBy.ValueMember = "Users.UserNum"
		'
		'SqlCommand1
		'
		Me.SqlCommand1.Connection = Me.SqlConnection1
		'
		'Label23
		'
		Me.Label23.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.Location = New System.Drawing.Point(616, 72)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(64, 16)
		Me.Label23.TabIndex = 91
		Me.Label23.Text = "Event ID"
		'
		'txtEventID
		'
		Me.txtEventID.Location = New System.Drawing.Point(616, 88)
		Me.txtEventID.Name = "txtEventID"
		Me.txtEventID.ReadOnly = True
		Me.txtEventID.Size = New System.Drawing.Size(96, 22)
		Me.txtEventID.TabIndex = 90
		Me.txtEventID.Text = "0"
		'
		'ddMainContact
		'
		Me.ddMainContact.FormattingEnabled = True
		Me.ddMainContact.Location = New System.Drawing.Point(8, 174)
		Me.ddMainContact.Name = "ddMainContact"
		Me.ddMainContact.Size = New System.Drawing.Size(592, 22)
		Me.ddMainContact.TabIndex = 92
		'
		'Label27
		'
		Me.Label27.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.Location = New System.Drawing.Point(8, 155)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(128, 16)
		Me.Label27.TabIndex = 93
		Me.Label27.Text = "Main Contact"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.Location = New System.Drawing.Point(603, 155)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(96, 14)
		Me.Label37.TabIndex = 99
		Me.Label37.Text = "Project Status"
		'
		'ddProjectStatus
		'
		Me.ddProjectStatus.FormattingEnabled = True
		Me.ddProjectStatus.Location = New System.Drawing.Point(606, 174)
		Me.ddProjectStatus.Name = "ddProjectStatus"
		Me.ddProjectStatus.Size = New System.Drawing.Size(154, 22)
		Me.ddProjectStatus.TabIndex = 98
		'
		'frmProjectInsert
		'
		Me.ClientSize = New System.Drawing.Size(772, 550)
		Me.Controls.Add(Me.Label37)
		Me.Controls.Add(Me.ddProjectStatus)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.ddMainContact)
		Me.Controls.Add(Me.Label23)
		Me.Controls.Add(Me.txtEventID)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.ddSoldBy)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdDone)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.ddProjectType)
		Me.Controls.Add(Me.cmdNone)
		Me.Controls.Add(Me.txtProfileName)
		Me.Controls.Add(Me.cmdProfileLookUp)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtProfileID)
		Me.Controls.Add(Me.lblUser)
		Me.Controls.Add(Me.ddAssignedTo)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtProjectName)
		Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HelpProvider1.SetHelpKeyword(Me, "06_Tasks\062_Overviews\AboutProjects.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Name = "frmProjectInsert"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.Text = "New Project"
		CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsUserPickList4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsUserPickList3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.TabPage5.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage2.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage3.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.TabPage4.PerformLayout()
		Me.TabPage6.ResumeLayout(False)
		Me.TabPage6.PerformLayout()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel1.PerformLayout()
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		Me.SplitContainer1.Panel2.PerformLayout()
		Me.SplitContainer1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
