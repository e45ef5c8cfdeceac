<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTasksInsert
#Region "Windows Form Designer generated code"
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Friend WithEvents txtDescr As System.Windows.Forms.TextBox
	Friend WithEvents lblReminderDate As System.Windows.Forms.Label
	Friend WithEvents lblDescr As System.Windows.Forms.Label
	Friend WithEvents dteReminderDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents dteDateDue As System.Windows.Forms.DateTimePicker
	Friend WithEvents lblDateDue As System.Windows.Forms.Label
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents lblUser As System.Windows.Forms.Label
	Friend WithEvents ddUser As System.Windows.Forms.ComboBox
	Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
	Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
	Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents DsUsers1 As dsUsers
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUserPickList1 As dsUserPickList
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
	Friend WithEvents DsUserPickList2 As dsUserPickList
    Friend WithEvents chkReminder As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateClosed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddClosedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkConfirmed As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dteDateConfirmed As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddConfirmedBy As System.Windows.Forms.ComboBox
    Friend WithEvents chkMustConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkStarted As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dteDateStarted As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddStartedBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents ddPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddTaskType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DsUserPickList3 As dsUserPickList
    Friend WithEvents DsUserPickList4 As dsUserPickList
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkIsPublic As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddAssignedBy As System.Windows.Forms.ComboBox
    Friend WithEvents DsUserPickList5 As dsUserPickList
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBudget As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtActual As System.Windows.Forms.TextBox
    Friend WithEvents ddHoursProjected As System.Windows.Forms.ComboBox
    Friend WithEvents chkCreateContact As System.Windows.Forms.CheckBox
    Friend WithEvents txtExternalNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lnkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtProfileIDLookUp As System.Windows.Forms.TextBox
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents chkOpenTask As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddParentTask As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDaysDueFromParentTaskClosed As System.Windows.Forms.TextBox
    Friend WithEvents chkMilestone As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dteEstimatedStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteOriginalDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dteInitialRequest As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dteFirstResponse As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkPhoneCall As System.Windows.Forms.CheckBox
    Friend WithEvents chkFirstTimeResolution As System.Windows.Forms.CheckBox
    Friend WithEvents chkDidNotRespond As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoHowTo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoError As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTechnical As System.Windows.Forms.RadioButton
    Friend WithEvents ddProfileContact As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ddHours As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTasksInsert))
        Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
        Me.dteReminderDate = New System.Windows.Forms.DateTimePicker()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.lblDateDue = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New dsUserPickList()
        Me.DsUsers1 = New dsUsers()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.chkClosed = New System.Windows.Forms.CheckBox()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.chkReminder = New System.Windows.Forms.CheckBox()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList2 = New dsUserPickList()
        Me.chkCreateContact = New System.Windows.Forms.CheckBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dteDateClosed = New System.Windows.Forms.DateTimePicker()
        Me.ddClosedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList4 = New dsUserPickList()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkConfirmed = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dteDateConfirmed = New System.Windows.Forms.DateTimePicker()
        Me.ddConfirmedBy = New System.Windows.Forms.ComboBox()
        Me.chkMustConfirm = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkStarted = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dteDateStarted = New System.Windows.Forms.DateTimePicker()
        Me.ddStartedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList3 = New dsUserPickList()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.ddPriority = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddTaskType = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkIsPublic = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ddAssignedBy = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList5 = New dsUserPickList()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.chkOpenTask = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtActual = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBudget = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ddHoursProjected = New System.Windows.Forms.ComboBox()
        Me.ddHours = New System.Windows.Forms.ComboBox()
        Me.txtExternalNotes = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lnkURL = New System.Windows.Forms.LinkLabel()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dteEstimatedStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteOriginalDateDue = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDaysDueFromParentTaskClosed = New System.Windows.Forms.TextBox()
        Me.chkMilestone = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddParentTask = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dteInitialRequest = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dteFirstResponse = New System.Windows.Forms.DateTimePicker()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoHowTo = New System.Windows.Forms.RadioButton()
        Me.rdoError = New System.Windows.Forms.RadioButton()
        Me.rdoTechnical = New System.Windows.Forms.RadioButton()
        Me.chkFirstTimeResolution = New System.Windows.Forms.CheckBox()
        Me.chkDidNotRespond = New System.Windows.Forms.CheckBox()
        Me.chkPhoneCall = New System.Windows.Forms.CheckBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ddProfileContact = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.txtProfileIDLookUp = New System.Windows.Forms.TextBox()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dteDateDue
        '
        Me.dteDateDue.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateDue.Location = New System.Drawing.Point(138, 219)
        Me.dteDateDue.Name = "dteDateDue"
        Me.dteDateDue.Size = New System.Drawing.Size(128, 22)
        Me.dteDateDue.TabIndex = 8
        '
        'dteReminderDate
        '
        Me.dteReminderDate.Checked = False
        Me.dteReminderDate.Enabled = False
        Me.dteReminderDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteReminderDate.Location = New System.Drawing.Point(245, 16)
        Me.dteReminderDate.Name = "dteReminderDate"
        Me.dteReminderDate.Size = New System.Drawing.Size(120, 22)
        Me.dteReminderDate.TabIndex = 4
        '
        'txtDescr
        '
        Me.txtDescr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescr.Location = New System.Drawing.Point(138, 10)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescr.Size = New System.Drawing.Size(528, 22)
        Me.txtDescr.TabIndex = 0
        '
        'lblDescr
        '
        Me.lblDescr.Location = New System.Drawing.Point(11, 16)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(79, 16)
        Me.lblDescr.TabIndex = 32
        Me.lblDescr.Text = "Task Title:"
        '
        'lblReminderDate
        '
        Me.lblReminderDate.Location = New System.Drawing.Point(116, 20)
        Me.lblReminderDate.Name = "lblReminderDate"
        Me.lblReminderDate.Size = New System.Drawing.Size(108, 18)
        Me.lblReminderDate.TabIndex = 33
        Me.lblReminderDate.Text = "Reminder Date:"
        '
        'lblDateDue
        '
        Me.lblDateDue.Location = New System.Drawing.Point(12, 223)
        Me.lblDateDue.Name = "lblDateDue"
        Me.lblDateDue.Size = New System.Drawing.Size(120, 16)
        Me.lblDateDue.TabIndex = 34
        Me.lblDateDue.Text = "Date Due:"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(11, 63)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 16)
        Me.lblUser.TabIndex = 37
        Me.lblUser.Text = "Assigned To:"
        '
        'ddUser
        '
        Me.ddUser.DataSource = Me.DsUserPickList1
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUser.FormattingEnabled = True
        Me.ddUser.ItemHeight = 14
        Me.ddUser.Location = New System.Drawing.Point(138, 60)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(257, 22)
        Me.ddUser.TabIndex = 2
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.EnforceConstraints = False
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DsUsers1
        '
        Me.DsUsers1.DataSetName = "dsUsers"
        Me.DsUsers1.EnforceConstraints = False
        Me.DsUsers1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUsers1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'chkGlobal
        '
        Me.chkGlobal.Location = New System.Drawing.Point(297, 339)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.Size = New System.Drawing.Size(98, 22)
        Me.chkGlobal.TabIndex = 14
        Me.chkGlobal.Text = "Global Task"
        '
        'chkClosed
        '
        Me.chkClosed.Location = New System.Drawing.Point(14, 102)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.Size = New System.Drawing.Size(80, 24)
        Me.chkClosed.TabIndex = 3
        Me.chkClosed.Text = "Closed"
        '
        'daUsers
        '
        Me.daUsers.DeleteCommand = Me.SqlDeleteCommand1
        Me.daUsers.InsertCommand = Me.SqlInsertCommand1
        Me.daUsers.SelectCommand = Me.SqlSelectCommand1
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("ProfileId", "ProfileId"), New System.Data.Common.DataColumnMapping("UserName", "UserName"), New System.Data.Common.DataColumnMapping("FullName", "FullName"), New System.Data.Common.DataColumnMapping("Pass", "Pass"), New System.Data.Common.DataColumnMapping("LevelCode", "LevelCode"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Email", "Email")})})
        Me.daUsers.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FullName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FullName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_LevelCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LevelCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Pass", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pass", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@FullName", System.Data.SqlDbType.NVarChar, 254, "FullName"), New System.Data.SqlClient.SqlParameter("@Pass", System.Data.SqlDbType.NVarChar, 100, "Pass"), New System.Data.SqlClient.SqlParameter("@LevelCode", System.Data.SqlDbType.NVarChar, 50, "LevelCode"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT UserNum, ProfileId, UserName, FullName, Pass, LevelCode, DateCreated, DateChanged, Email FROM Users ORDER BY UserName"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileId", System.Data.SqlDbType.Int, 4, "ProfileId"), New System.Data.SqlClient.SqlParameter("@UserName", System.Data.SqlDbType.NVarChar, 100, "UserName"), New System.Data.SqlClient.SqlParameter("@FullName", System.Data.SqlDbType.NVarChar, 254, "FullName"), New System.Data.SqlClient.SqlParameter("@Pass", System.Data.SqlDbType.NVarChar, 100, "Pass"), New System.Data.SqlClient.SqlParameter("@LevelCode", System.Data.SqlDbType.NVarChar, 50, "LevelCode"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.NVarChar, 254, "Email"), New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Email", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Email", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_FullName", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FullName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_LevelCode", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LevelCode", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Pass", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Pass", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ProfileId", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileId", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@UserNum", System.Data.SqlDbType.Int, 4, "UserNum")})
        '
        'chkReminder
        '
        Me.chkReminder.Checked = True
        Me.chkReminder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReminder.Location = New System.Drawing.Point(14, 16)
        Me.chkReminder.Name = "chkReminder"
        Me.chkReminder.Size = New System.Drawing.Size(96, 24)
        Me.chkReminder.TabIndex = 0
        Me.chkReminder.Text = "Reminder"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(138, 159)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.ReadOnly = True
        Me.txtProfileID.Size = New System.Drawing.Size(128, 22)
        Me.txtProfileID.TabIndex = 6
        Me.txtProfileID.Text = "0"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Profile ID:"
        '
        'cmdProfileLookUp
        '
        Me.cmdProfileLookUp.Location = New System.Drawing.Point(266, 159)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Size = New System.Drawing.Size(32, 23)
        Me.cmdProfileLookUp.TabIndex = 6
        Me.cmdProfileLookUp.Text = "..."
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(8, 595)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(99, 595)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(297, 159)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(48, 23)
        Me.cmdNone.TabIndex = 7
        Me.cmdNone.Text = "None"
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
        'DsUserPickList2
        '
        Me.DsUserPickList2.DataSetName = "dsUserPickList"
        Me.DsUserPickList2.EnforceConstraints = False
        Me.DsUserPickList2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'chkCreateContact
        '
        Me.chkCreateContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCreateContact.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chkCreateContact.Location = New System.Drawing.Point(463, 599)
        Me.chkCreateContact.Name = "chkCreateContact"
        Me.chkCreateContact.Size = New System.Drawing.Size(237, 18)
        Me.chkCreateContact.TabIndex = 2
        Me.chkCreateContact.Text = "CREATE CONTACT RECORD ON CLOSE"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(340, 510)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmail.Size = New System.Drawing.Size(338, 22)
        Me.txtEmail.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(378, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 16)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Closed By:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(116, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 16)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Date Closed:"
        '
        'dteDateClosed
        '
        Me.dteDateClosed.Checked = False
        Me.dteDateClosed.Enabled = False
        Me.dteDateClosed.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateClosed.Location = New System.Drawing.Point(247, 102)
        Me.dteDateClosed.Name = "dteDateClosed"
        Me.dteDateClosed.Size = New System.Drawing.Size(120, 22)
        Me.dteDateClosed.TabIndex = 0
        '
        'ddClosedBy
        '
        Me.ddClosedBy.DataSource = Me.DsUserPickList4.Users
        Me.ddClosedBy.DisplayMember = "UserName"
        Me.ddClosedBy.Enabled = False
        Me.ddClosedBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddClosedBy.FormattingEnabled = True
        Me.ddClosedBy.ItemHeight = 14
        Me.ddClosedBy.Location = New System.Drawing.Point(486, 103)
        Me.ddClosedBy.Name = "ddClosedBy"
        Me.ddClosedBy.Size = New System.Drawing.Size(158, 22)
        Me.ddClosedBy.TabIndex = 9
        Me.ddClosedBy.ValueMember = "UserNum"
        '
        'DsUserPickList4
        '
        Me.DsUserPickList4.DataSetName = "dsUserPickList"
        Me.DsUserPickList4.EnforceConstraints = False
        Me.DsUserPickList4.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(12, 513)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(285, 19)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Email address(es) to notify when complete:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(378, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 18)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Confirmed By:"
        '
        'chkConfirmed
        '
        Me.chkConfirmed.Location = New System.Drawing.Point(14, 44)
        Me.chkConfirmed.Name = "chkConfirmed"
        Me.chkConfirmed.Size = New System.Drawing.Size(96, 24)
        Me.chkConfirmed.TabIndex = 1
        Me.chkConfirmed.Text = "Confirmed"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(116, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 19)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Date Confirmed:"
        '
        'dteDateConfirmed
        '
        Me.dteDateConfirmed.Checked = False
        Me.dteDateConfirmed.Enabled = False
        Me.dteDateConfirmed.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateConfirmed.Location = New System.Drawing.Point(245, 44)
        Me.dteDateConfirmed.Name = "dteDateConfirmed"
        Me.dteDateConfirmed.Size = New System.Drawing.Size(120, 22)
        Me.dteDateConfirmed.TabIndex = 5
        '
        'ddConfirmedBy
        '
        Me.ddConfirmedBy.DataSource = Me.DsUserPickList2.Users
        Me.ddConfirmedBy.DisplayMember = "UserName"
        Me.ddConfirmedBy.Enabled = False
        Me.ddConfirmedBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddConfirmedBy.FormattingEnabled = True
        Me.ddConfirmedBy.ItemHeight = 14
        Me.ddConfirmedBy.Location = New System.Drawing.Point(486, 45)
        Me.ddConfirmedBy.Name = "ddConfirmedBy"
        Me.ddConfirmedBy.Size = New System.Drawing.Size(158, 22)
        Me.ddConfirmedBy.TabIndex = 7
        Me.ddConfirmedBy.ValueMember = "UserNum"
        '
        'chkMustConfirm
        '
        Me.chkMustConfirm.Location = New System.Drawing.Point(401, 342)
        Me.chkMustConfirm.Name = "chkMustConfirm"
        Me.chkMustConfirm.Size = New System.Drawing.Size(112, 16)
        Me.chkMustConfirm.TabIndex = 15
        Me.chkMustConfirm.Text = "Must Confirm"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(378, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 16)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Started By:"
        '
        'chkStarted
        '
        Me.chkStarted.Location = New System.Drawing.Point(14, 74)
        Me.chkStarted.Name = "chkStarted"
        Me.chkStarted.Size = New System.Drawing.Size(96, 24)
        Me.chkStarted.TabIndex = 2
        Me.chkStarted.Text = "Started"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(116, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 16)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Date Started:"
        '
        'dteDateStarted
        '
        Me.dteDateStarted.Checked = False
        Me.dteDateStarted.Enabled = False
        Me.dteDateStarted.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateStarted.Location = New System.Drawing.Point(245, 74)
        Me.dteDateStarted.Name = "dteDateStarted"
        Me.dteDateStarted.Size = New System.Drawing.Size(120, 22)
        Me.dteDateStarted.TabIndex = 6
        '
        'ddStartedBy
        '
        Me.ddStartedBy.DataSource = Me.DsUserPickList3.Users
        Me.ddStartedBy.DisplayMember = "UserName"
        Me.ddStartedBy.Enabled = False
        Me.ddStartedBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddStartedBy.FormattingEnabled = True
        Me.ddStartedBy.ItemHeight = 14
        Me.ddStartedBy.Location = New System.Drawing.Point(486, 75)
        Me.ddStartedBy.Name = "ddStartedBy"
        Me.ddStartedBy.Size = New System.Drawing.Size(158, 22)
        Me.ddStartedBy.TabIndex = 8
        Me.ddStartedBy.ValueMember = "UserNum"
        '
        'DsUserPickList3
        '
        Me.DsUserPickList3.DataSetName = "dsUserPickList"
        Me.DsUserPickList3.EnforceConstraints = False
        Me.DsUserPickList3.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Internal Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AcceptsTab = True
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(11, 23)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(311, 72)
        Me.txtNotes.TabIndex = 0
        '
        'ddPriority
        '
        Me.ddPriority.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddPriority.FormattingEnabled = True
        Me.ddPriority.ItemHeight = 14
        Me.ddPriority.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ddPriority.Location = New System.Drawing.Point(138, 243)
        Me.ddPriority.Name = "ddPriority"
        Me.ddPriority.Size = New System.Drawing.Size(128, 22)
        Me.ddPriority.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(13, 246)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Priority:"
        '
        'ddTaskType
        '
        Me.ddTaskType.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddTaskType.FormattingEnabled = True
        Me.ddTaskType.ItemHeight = 14
        Me.ddTaskType.Location = New System.Drawing.Point(138, 35)
        Me.ddTaskType.Name = "ddTaskType"
        Me.ddTaskType.Size = New System.Drawing.Size(392, 22)
        Me.ddTaskType.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 19)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Task Type:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 19)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Project:"
        '
        'chkIsPublic
        '
        Me.chkIsPublic.Location = New System.Drawing.Point(516, 342)
        Me.chkIsPublic.Name = "chkIsPublic"
        Me.chkIsPublic.Size = New System.Drawing.Size(74, 16)
        Me.chkIsPublic.TabIndex = 16
        Me.chkIsPublic.Text = "Public"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 294)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 19)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "Hours Spent:"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 16)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "Assigned By:"
        '
        'ddAssignedBy
        '
        Me.ddAssignedBy.DataSource = Me.DsUserPickList5
        Me.ddAssignedBy.DisplayMember = "Users.UserName"
        Me.ddAssignedBy.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddAssignedBy.FormattingEnabled = True
        Me.ddAssignedBy.ItemHeight = 14
        Me.ddAssignedBy.Location = New System.Drawing.Point(138, 84)
        Me.ddAssignedBy.Name = "ddAssignedBy"
        Me.ddAssignedBy.Size = New System.Drawing.Size(257, 22)
        Me.ddAssignedBy.TabIndex = 3
        Me.ddAssignedBy.ValueMember = "Users.UserNum"
        '
        'DsUserPickList5
        '
        Me.DsUserPickList5.DataSetName = "dsUserPickList"
        Me.DsUserPickList5.EnforceConstraints = False
        Me.DsUserPickList5.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList5.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 269)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 16)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "Hours Projected:"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Location = New System.Drawing.Point(138, 134)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtURL.Size = New System.Drawing.Size(528, 22)
        Me.txtURL.TabIndex = 5
        '
        'chkOpenTask
        '
        Me.chkOpenTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOpenTask.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chkOpenTask.Location = New System.Drawing.Point(214, 599)
        Me.chkOpenTask.Name = "chkOpenTask"
        Me.chkOpenTask.Size = New System.Drawing.Size(237, 18)
        Me.chkOpenTask.TabIndex = 128
        Me.chkOpenTask.Text = "OPEN TASK FOR EDITING AFTER SAVE"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 60
        '
        'txtActual
        '
        Me.txtActual.Location = New System.Drawing.Point(138, 339)
        Me.txtActual.Name = "txtActual"
        Me.txtActual.Size = New System.Drawing.Size(128, 22)
        Me.txtActual.TabIndex = 13
        Me.txtActual.Text = "0"
        Me.txtActual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 318)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 16)
        Me.Label17.TabIndex = 109
        Me.Label17.Text = "Budget:"
        '
        'txtBudget
        '
        Me.txtBudget.Location = New System.Drawing.Point(138, 315)
        Me.txtBudget.Name = "txtBudget"
        Me.txtBudget.Size = New System.Drawing.Size(128, 22)
        Me.txtBudget.TabIndex = 12
        Me.txtBudget.Text = "0"
        Me.txtBudget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 346)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Actual:"
        '
        'ddHoursProjected
        '
        Me.ddHoursProjected.FormattingEnabled = True
        Me.ddHoursProjected.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.00", "1.25", "1.50", "1.75", "2.00", "2.25", "2.50", "2.75", "3.00", "3.25", "3.50", "3.75", "4.00", "4.25", "4.50", "4.75", "5.00"})
        Me.ddHoursProjected.Location = New System.Drawing.Point(138, 266)
        Me.ddHoursProjected.Name = "ddHoursProjected"
        Me.ddHoursProjected.Size = New System.Drawing.Size(128, 22)
        Me.ddHoursProjected.TabIndex = 10
        Me.ddHoursProjected.Text = "0.25"
        '
        'ddHours
        '
        Me.ddHours.FormattingEnabled = True
        Me.ddHours.Items.AddRange(New Object() {"0.25", "0.50", "0.75", "1.00", "1.25", "1.50", "1.75", "2.00", "2.25", "2.50", "2.75", "3.00", "3.25", "3.50", "3.75", "4.00", "4.25", "4.50", "4.75", "5.00"})
        Me.ddHours.Location = New System.Drawing.Point(138, 291)
        Me.ddHours.Name = "ddHours"
        Me.ddHours.Size = New System.Drawing.Size(128, 22)
        Me.ddHours.TabIndex = 11
        Me.ddHours.Text = "0.25"
        '
        'txtExternalNotes
        '
        Me.txtExternalNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExternalNotes.Location = New System.Drawing.Point(11, 25)
        Me.txtExternalNotes.Multiline = True
        Me.txtExternalNotes.Name = "txtExternalNotes"
        Me.txtExternalNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExternalNotes.Size = New System.Drawing.Size(303, 70)
        Me.txtExternalNotes.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 16)
        Me.Label19.TabIndex = 121
        Me.Label19.Text = "External Notes:"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label19)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtExternalNotes)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNotes)
        Me.SplitContainer1.Size = New System.Drawing.Size(658, 104)
        Me.SplitContainer1.SplitterDistance = 323
        Me.SplitContainer1.TabIndex = 122
        '
        'lnkURL
        '
        Me.lnkURL.AutoSize = True
        Me.lnkURL.Location = New System.Drawing.Point(13, 137)
        Me.lnkURL.Name = "lnkURL"
        Me.lnkURL.Size = New System.Drawing.Size(36, 14)
        Me.lnkURL.TabIndex = 124
        Me.lnkURL.TabStop = True
        Me.lnkURL.Text = "URL:"
        '
        'ddProject
        '
        Me.ddProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProject.FormattingEnabled = True
        Me.ddProject.Location = New System.Drawing.Point(138, 109)
        Me.ddProject.Name = "ddProject"
        Me.ddProject.Size = New System.Drawing.Size(528, 22)
        Me.ddProject.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(6, 367)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(672, 137)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(664, 110)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Notes"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.Controls.Add(Me.chkReminder)
        Me.TabPage2.Controls.Add(Me.lblReminderDate)
        Me.TabPage2.Controls.Add(Me.chkClosed)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.chkConfirmed)
        Me.TabPage2.Controls.Add(Me.dteDateStarted)
        Me.TabPage2.Controls.Add(Me.dteDateClosed)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.dteDateConfirmed)
        Me.TabPage2.Controls.Add(Me.chkStarted)
        Me.TabPage2.Controls.Add(Me.ddStartedBy)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.dteReminderDate)
        Me.TabPage2.Controls.Add(Me.ddConfirmedBy)
        Me.TabPage2.Controls.Add(Me.ddClosedBy)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(664, 112)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Status"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dteEstimatedStartDate)
        Me.TabPage4.Controls.Add(Me.dteOriginalDateDue)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.txtDaysDueFromParentTaskClosed)
        Me.TabPage4.Controls.Add(Me.chkMilestone)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.ddParentTask)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(664, 112)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Project Details"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dteEstimatedStartDate
        '
        Me.dteEstimatedStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEstimatedStartDate.Location = New System.Drawing.Point(256, 91)
        Me.dteEstimatedStartDate.Name = "dteEstimatedStartDate"
        Me.dteEstimatedStartDate.Size = New System.Drawing.Size(123, 22)
        Me.dteEstimatedStartDate.TabIndex = 3
        '
        'dteOriginalDateDue
        '
        Me.dteOriginalDateDue.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteOriginalDateDue.Location = New System.Drawing.Point(256, 63)
        Me.dteOriginalDateDue.Name = "dteOriginalDateDue"
        Me.dteOriginalDateDue.Size = New System.Drawing.Size(123, 22)
        Me.dteOriginalDateDue.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 38)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(228, 14)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Days Due From Parent Task Closed"
        '
        'txtDaysDueFromParentTaskClosed
        '
        Me.txtDaysDueFromParentTaskClosed.Location = New System.Drawing.Point(256, 35)
        Me.txtDaysDueFromParentTaskClosed.Name = "txtDaysDueFromParentTaskClosed"
        Me.txtDaysDueFromParentTaskClosed.Size = New System.Drawing.Size(55, 22)
        Me.txtDaysDueFromParentTaskClosed.TabIndex = 1
        Me.txtDaysDueFromParentTaskClosed.Text = "0"
        Me.txtDaysDueFromParentTaskClosed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMilestone
        '
        Me.chkMilestone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMilestone.AutoSize = True
        Me.chkMilestone.Location = New System.Drawing.Point(523, 39)
        Me.chkMilestone.Name = "chkMilestone"
        Me.chkMilestone.Size = New System.Drawing.Size(119, 18)
        Me.chkMilestone.TabIndex = 4
        Me.chkMilestone.Text = "Milestone Task"
        Me.chkMilestone.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(139, 14)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Estimated Start Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 69)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(118, 14)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Original Date Due"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Parent Milestone Task"
        '
        'ddParentTask
        '
        Me.ddParentTask.FormattingEnabled = True
        Me.ddParentTask.Location = New System.Drawing.Point(256, 7)
        Me.ddParentTask.Name = "ddParentTask"
        Me.ddParentTask.Size = New System.Drawing.Size(386, 22)
        Me.ddParentTask.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.dteInitialRequest)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.dteFirstResponse)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(664, 112)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Response Tracking"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(166, 14)
        Me.Label24.TabIndex = 134
        Me.Label24.Text = "Initial Request Date/Time"
        '
        'dteInitialRequest
        '
        Me.dteInitialRequest.Checked = False
        Me.dteInitialRequest.CustomFormat = "M/d/yyyy hh:mm tt"
        Me.dteInitialRequest.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteInitialRequest.Location = New System.Drawing.Point(192, 12)
        Me.dteInitialRequest.Name = "dteInitialRequest"
        Me.dteInitialRequest.ShowUpDown = True
        Me.dteInitialRequest.Size = New System.Drawing.Size(167, 22)
        Me.dteInitialRequest.TabIndex = 133
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 46)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(168, 14)
        Me.Label25.TabIndex = 132
        Me.Label25.Text = "First Response Date/Time"
        '
        'dteFirstResponse
        '
        Me.dteFirstResponse.Checked = False
        Me.dteFirstResponse.CustomFormat = "M/d/yyyy hh:mm tt"
        Me.dteFirstResponse.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dteFirstResponse.Location = New System.Drawing.Point(192, 40)
        Me.dteFirstResponse.Name = "dteFirstResponse"
        Me.dteFirstResponse.ShowUpDown = True
        Me.dteFirstResponse.Size = New System.Drawing.Size(167, 22)
        Me.dteFirstResponse.TabIndex = 131
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Controls.Add(Me.chkFirstTimeResolution)
        Me.TabPage6.Controls.Add(Me.chkDidNotRespond)
        Me.TabPage6.Controls.Add(Me.chkPhoneCall)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(664, 112)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "Support Tracking"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoHowTo)
        Me.GroupBox1.Controls.Add(Me.rdoError)
        Me.GroupBox1.Controls.Add(Me.rdoTechnical)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(153, 100)
        Me.GroupBox1.TabIndex = 136
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Task Type"
        '
        'rdoHowTo
        '
        Me.rdoHowTo.AutoSize = True
        Me.rdoHowTo.Location = New System.Drawing.Point(15, 21)
        Me.rdoHowTo.Name = "rdoHowTo"
        Me.rdoHowTo.Size = New System.Drawing.Size(73, 18)
        Me.rdoHowTo.TabIndex = 132
        Me.rdoHowTo.TabStop = True
        Me.rdoHowTo.Text = "How-To"
        Me.rdoHowTo.UseVisualStyleBackColor = True
        '
        'rdoError
        '
        Me.rdoError.AutoSize = True
        Me.rdoError.Location = New System.Drawing.Point(15, 69)
        Me.rdoError.Name = "rdoError"
        Me.rdoError.Size = New System.Drawing.Size(56, 18)
        Me.rdoError.TabIndex = 134
        Me.rdoError.TabStop = True
        Me.rdoError.Text = "Error"
        Me.rdoError.UseVisualStyleBackColor = True
        '
        'rdoTechnical
        '
        Me.rdoTechnical.AutoSize = True
        Me.rdoTechnical.Location = New System.Drawing.Point(15, 45)
        Me.rdoTechnical.Name = "rdoTechnical"
        Me.rdoTechnical.Size = New System.Drawing.Size(82, 18)
        Me.rdoTechnical.TabIndex = 133
        Me.rdoTechnical.TabStop = True
        Me.rdoTechnical.Text = "Technical"
        Me.rdoTechnical.UseVisualStyleBackColor = True
        '
        'chkFirstTimeResolution
        '
        Me.chkFirstTimeResolution.AutoSize = True
        Me.chkFirstTimeResolution.Location = New System.Drawing.Point(213, 40)
        Me.chkFirstTimeResolution.Name = "chkFirstTimeResolution"
        Me.chkFirstTimeResolution.Size = New System.Drawing.Size(156, 18)
        Me.chkFirstTimeResolution.TabIndex = 129
        Me.chkFirstTimeResolution.Text = "First Time Resolution"
        Me.chkFirstTimeResolution.UseVisualStyleBackColor = True
        '
        'chkDidNotRespond
        '
        Me.chkDidNotRespond.AutoSize = True
        Me.chkDidNotRespond.Location = New System.Drawing.Point(213, 64)
        Me.chkDidNotRespond.Name = "chkDidNotRespond"
        Me.chkDidNotRespond.Size = New System.Drawing.Size(109, 18)
        Me.chkDidNotRespond.TabIndex = 128
        Me.chkDidNotRespond.Text = "No Response"
        Me.chkDidNotRespond.UseVisualStyleBackColor = True
        '
        'chkPhoneCall
        '
        Me.chkPhoneCall.AutoSize = True
        Me.chkPhoneCall.Location = New System.Drawing.Point(213, 16)
        Me.chkPhoneCall.Name = "chkPhoneCall"
        Me.chkPhoneCall.Size = New System.Drawing.Size(93, 18)
        Me.chkPhoneCall.TabIndex = 126
        Me.chkPhoneCall.Text = "Phone Call"
        Me.chkPhoneCall.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(8, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(692, 585)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ddProfileContact)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.lblProfileName)
        Me.TabPage3.Controls.Add(Me.txtEmail)
        Me.TabPage3.Controls.Add(Me.lblUser)
        Me.TabPage3.Controls.Add(Me.TabControl1)
        Me.TabPage3.Controls.Add(Me.chkGlobal)
        Me.TabPage3.Controls.Add(Me.ddProject)
        Me.TabPage3.Controls.Add(Me.chkMustConfirm)
        Me.TabPage3.Controls.Add(Me.lnkURL)
        Me.TabPage3.Controls.Add(Me.ddUser)
        Me.TabPage3.Controls.Add(Me.txtURL)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.dteDateDue)
        Me.TabPage3.Controls.Add(Me.ddHours)
        Me.TabPage3.Controls.Add(Me.txtDescr)
        Me.TabPage3.Controls.Add(Me.ddHoursProjected)
        Me.TabPage3.Controls.Add(Me.lblDescr)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.lblDateDue)
        Me.TabPage3.Controls.Add(Me.txtBudget)
        Me.TabPage3.Controls.Add(Me.txtProfileID)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.txtActual)
        Me.TabPage3.Controls.Add(Me.cmdProfileLookUp)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.cmdNone)
        Me.TabPage3.Controls.Add(Me.ddAssignedBy)
        Me.TabPage3.Controls.Add(Me.ddPriority)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.chkIsPublic)
        Me.TabPage3.Controls.Add(Me.ddTaskType)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(684, 558)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "NEW TASK:"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ddProfileContact
        '
        Me.ddProfileContact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProfileContact.FormattingEnabled = True
        Me.ddProfileContact.Location = New System.Drawing.Point(138, 191)
        Me.ddProfileContact.Name = "ddProfileContact"
        Me.ddProfileContact.Size = New System.Drawing.Size(257, 22)
        Me.ddProfileContact.TabIndex = 127
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(11, 194)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 14)
        Me.Label23.TabIndex = 126
        Me.Label23.Text = "Org Contact:"
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.Location = New System.Drawing.Point(351, 163)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(167, 14)
        Me.lblProfileName.TabIndex = 125
        Me.lblProfileName.Text = "NO ASSOCIATED PROFILE"
        '
        'txtProfileIDLookUp
        '
        Me.txtProfileIDLookUp.Location = New System.Drawing.Point(282, 695)
        Me.txtProfileIDLookUp.Name = "txtProfileIDLookUp"
        Me.txtProfileIDLookUp.Size = New System.Drawing.Size(22, 22)
        Me.txtProfileIDLookUp.TabIndex = 127
        Me.txtProfileIDLookUp.Text = "0"
        Me.txtProfileIDLookUp.Visible = False
        '
        'frmTasksInsert
        '
        Me.ClientSize = New System.Drawing.Size(712, 621)
        Me.Controls.Add(Me.chkOpenTask)
        Me.Controls.Add(Me.txtProfileIDLookUp)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkCreateContact)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTasksInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Task"
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUsers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
