Partial Class frmTasksBrowser
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTasksBrowser))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.ddTaskField = New System.Windows.Forms.ComboBox()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ddUser = New System.Windows.Forms.ComboBox()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.daUserPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.lblTimeSpan = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstvColorLegend = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.daTasks = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgTasks = New Xceed.Grid.GridControl()
        Me.colAssignedByUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedByUsername = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colProjectName = New Xceed.Grid.DataBoundColumn()
        Me.colTaskId = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colPriority = New Xceed.Grid.DataBoundColumn()
        Me.colMustConfirm = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmed = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmedDate = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmedBy = New Xceed.Grid.DataBoundColumn()
        Me.colTaskType = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colDateDue = New Xceed.Grid.DataBoundColumn()
        Me.colReminderFlag = New Xceed.Grid.DataBoundColumn()
        Me.colReminder = New Xceed.Grid.DataBoundColumn()
        Me.colStarted = New Xceed.Grid.DataBoundColumn()
        Me.colDateStarted = New Xceed.Grid.DataBoundColumn()
        Me.colStartedBy = New Xceed.Grid.DataBoundColumn()
        Me.colClosed = New Xceed.Grid.DataBoundColumn()
        Me.colDateClosed = New Xceed.Grid.DataBoundColumn()
        Me.colClosedBy = New Xceed.Grid.DataBoundColumn()
        Me.colGlobalTask = New Xceed.Grid.DataBoundColumn()
        Me.colContactID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.colHours = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedBy = New Xceed.Grid.DataBoundColumn()
        Me.colDateAssigned = New Xceed.Grid.DataBoundColumn()
        Me.colHoursProjected = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUsername = New Xceed.Grid.DataBoundColumn()
        Me.colNotifyWhenComplete = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AssignedByUserNum1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedByUsername1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectName1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskId1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserNum1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Priority1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MustConfirm1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Confirmed1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedDate1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskType1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReminderFlag1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Reminder1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Started1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateStarted1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartedBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Closed1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateClosed1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ClosedBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GlobalTask1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContactID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Hours1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateAssigned1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HoursProjected1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToUserNum1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToUsername1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NotifyWhenComplete1 = New Xceed.Grid.DataCell()
        Me.DsTasksSelector1 = New Belbenix.dsTasksSelector()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtKeyword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTaskID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.celldataRowTemplate1AssignedByUserNum = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedByUsername = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUsername = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileName = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectName = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskId = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskId = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UserNum = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Priority = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Priority = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1MustConfirm = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1MustConfirm = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Confirmed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Confirmed = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedDate = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedDate = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedBy = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskType = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ReminderFlag = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ReminderFlag = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Reminder = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Reminder = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Started = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Started = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateStarted = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1StartedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1StartedBy = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Closed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Closed = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateClosed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateClosed = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ClosedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ClosedBy = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1GlobalTask = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1GlobalTask = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ContactID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Hours = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Hours = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsPublic = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedBy = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateAssigned = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateAssigned = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1HoursProjected = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1HoursProjected = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedToUserNum = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedToUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedToUsername = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedToUsername = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1NotifyWhenComplete = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1NotifyWhenComplete = New Xceed.Grid.ColumnManagerCell()
        Me.DsTaskSelector1 = New Belbenix.dsTaskSelector()
        Me.colContactProfileName = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ContactProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ContactProfileName = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedByUsername1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectName1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskId1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Priority1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MustConfirm1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Confirmed1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskType1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReminderFlag1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Reminder1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Started1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateStarted1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Closed1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateClosed1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ClosedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GlobalTask1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContactID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Hours1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateAssigned1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HoursProjected1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToUserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToUsername1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NotifyWhenComplete1 = New Xceed.Grid.ColumnManagerCell()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTasksSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsTaskSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "View Selected Task(s)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "View Project"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "View Profile"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "-"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "Add Task Hours To Selected Task"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "Update Selected Task(s) Date Due"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Text = "Flag Selected Tasks As Closed (notification will not be sent)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 7
        Me.MenuItem10.Text = "Assign Selected Task(s) to a User"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 8
        Me.MenuItem4.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 9
        Me.MenuItem5.Text = "Select All"
        '
        'ddTaskField
        '
        Me.ddTaskField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddTaskField.Items.AddRange(New Object() {"Date Due", "Date Confirmed", "Date Started", "Date Closed"})
        Me.ddTaskField.Location = New System.Drawing.Point(8, 72)
        Me.ddTaskField.Name = "ddTaskField"
        Me.ddTaskField.Size = New System.Drawing.Size(152, 22)
        Me.ddTaskField.TabIndex = 1
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(144, 200)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 8
        Me.cmdSelect.Text = "Select"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(16, 200)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 7
        Me.cmdPreview.Text = "Preview"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(352, 24)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Select Tasks to work with:"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ddUser
        '
        Me.ddUser.DataSource = Me.DsUserPickList1
        Me.ddUser.DisplayMember = "Users.UserName"
        Me.ddUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddUser.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddUser.ItemHeight = 14
        Me.ddUser.Location = New System.Drawing.Point(8, 32)
        Me.ddUser.Name = "ddUser"
        Me.ddUser.Size = New System.Drawing.Size(152, 22)
        Me.ddUser.TabIndex = 0
        Me.ddUser.ValueMember = "Users.UserNum"
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Username"
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(736, 200)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 29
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
        Me.SqlDeleteCommand12.CommandText = "DELETE FROM Users WHERE (UserNum = @Original_UserNum) AND (UserName = @Original_" & _
            "UserName OR @Original_UserName IS NULL AND UserName IS NULL)"
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_UserNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_UserName", System.Data.SqlDbType.NVarChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "INSERT INTO Users(UserName) VALUES (@UserName); SELECT UserName, UserNum FROM Us" & _
            "ers WHERE (UserNum = @@IDENTITY)"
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
        'lblTimeSpan
        '
        Me.lblTimeSpan.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeSpan.Location = New System.Drawing.Point(8, 56)
        Me.lblTimeSpan.Name = "lblTimeSpan"
        Me.lblTimeSpan.Size = New System.Drawing.Size(152, 16)
        Me.lblTimeSpan.TabIndex = 21
        Me.lblTimeSpan.Text = "Task Field"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(168, 72)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(112, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(288, 72)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(112, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "From Date"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(288, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Through Date"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(440, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Task Legend"
        '
        'lstvColorLegend
        '
        Me.lstvColorLegend.BackColor = System.Drawing.SystemColors.Control
        Me.lstvColorLegend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstvColorLegend.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader9})
        Me.lstvColorLegend.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.lstvColorLegend.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstvColorLegend.Location = New System.Drawing.Point(440, 24)
        Me.lstvColorLegend.MultiSelect = False
        Me.lstvColorLegend.Name = "lstvColorLegend"
        Me.lstvColorLegend.Size = New System.Drawing.Size(320, 160)
        Me.lstvColorLegend.TabIndex = 34
        Me.lstvColorLegend.UseCompatibleStateImageBehavior = False
        Me.lstvColorLegend.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Task Type"
        Me.ColumnHeader7.Width = 250
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 40
        '
        'daTasks
        '
        Me.daTasks.SelectCommand = Me.SqlSelectCommand1
        Me.daTasks.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Tasks", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AssignedByUserNum", "AssignedByUserNum"), New System.Data.Common.DataColumnMapping("AssignedByUsername", "AssignedByUsername"), New System.Data.Common.DataColumnMapping("AssignedToUserNum", "AssignedToUserNum"), New System.Data.Common.DataColumnMapping("AssignedToUsername", "AssignedToUsername"), New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("ProjectName", "ProjectName"), New System.Data.Common.DataColumnMapping("TaskId", "TaskId"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("Priority", "Priority"), New System.Data.Common.DataColumnMapping("MustConfirm", "MustConfirm"), New System.Data.Common.DataColumnMapping("Confirmed", "Confirmed"), New System.Data.Common.DataColumnMapping("ConfirmedDate", "ConfirmedDate"), New System.Data.Common.DataColumnMapping("ConfirmedBy", "ConfirmedBy"), New System.Data.Common.DataColumnMapping("TaskType", "TaskType"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("ReminderFlag", "ReminderFlag"), New System.Data.Common.DataColumnMapping("Reminder", "Reminder"), New System.Data.Common.DataColumnMapping("Started", "Started"), New System.Data.Common.DataColumnMapping("DateStarted", "DateStarted"), New System.Data.Common.DataColumnMapping("StartedBy", "StartedBy"), New System.Data.Common.DataColumnMapping("Closed", "Closed"), New System.Data.Common.DataColumnMapping("DateClosed", "DateClosed"), New System.Data.Common.DataColumnMapping("ClosedBy", "ClosedBy"), New System.Data.Common.DataColumnMapping("GlobalTask", "GlobalTask"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("Hours", "Hours"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("AssignedBy", "AssignedBy"), New System.Data.Common.DataColumnMapping("DateAssigned", "DateAssigned"), New System.Data.Common.DataColumnMapping("HoursProjected", "HoursProjected"), New System.Data.Common.DataColumnMapping("NotifyWhenComplete", "NotifyWhenComplete")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'dgTasks
        '
        Me.dgTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTasks.Columns.Add(Me.colAssignedByUserNum)
        Me.dgTasks.Columns.Add(Me.colAssignedByUsername)
        Me.dgTasks.Columns.Add(Me.colProfileName)
        Me.dgTasks.Columns.Add(Me.colProjectName)
        Me.dgTasks.Columns.Add(Me.colTaskId)
        Me.dgTasks.Columns.Add(Me.colDescr)
        Me.dgTasks.Columns.Add(Me.colUserNum)
        Me.dgTasks.Columns.Add(Me.colPriority)
        Me.dgTasks.Columns.Add(Me.colMustConfirm)
        Me.dgTasks.Columns.Add(Me.colConfirmed)
        Me.dgTasks.Columns.Add(Me.colConfirmedDate)
        Me.dgTasks.Columns.Add(Me.colConfirmedBy)
        Me.dgTasks.Columns.Add(Me.colTaskType)
        Me.dgTasks.Columns.Add(Me.colDateCreated)
        Me.dgTasks.Columns.Add(Me.colDateChanged)
        Me.dgTasks.Columns.Add(Me.colChangedBy)
        Me.dgTasks.Columns.Add(Me.colDateDue)
        Me.dgTasks.Columns.Add(Me.colReminderFlag)
        Me.dgTasks.Columns.Add(Me.colReminder)
        Me.dgTasks.Columns.Add(Me.colStarted)
        Me.dgTasks.Columns.Add(Me.colDateStarted)
        Me.dgTasks.Columns.Add(Me.colStartedBy)
        Me.dgTasks.Columns.Add(Me.colClosed)
        Me.dgTasks.Columns.Add(Me.colDateClosed)
        Me.dgTasks.Columns.Add(Me.colClosedBy)
        Me.dgTasks.Columns.Add(Me.colGlobalTask)
        Me.dgTasks.Columns.Add(Me.colContactID)
        Me.dgTasks.Columns.Add(Me.colProfileID)
        Me.dgTasks.Columns.Add(Me.colNotes)
        Me.dgTasks.Columns.Add(Me.colProjectID)
        Me.dgTasks.Columns.Add(Me.colHours)
        Me.dgTasks.Columns.Add(Me.colIsPublic)
        Me.dgTasks.Columns.Add(Me.colAssignedBy)
        Me.dgTasks.Columns.Add(Me.colDateAssigned)
        Me.dgTasks.Columns.Add(Me.colHoursProjected)
        Me.dgTasks.Columns.Add(Me.colAssignedToUserNum)
        Me.dgTasks.Columns.Add(Me.colAssignedToUsername)
        Me.dgTasks.Columns.Add(Me.colNotifyWhenComplete)
        Me.dgTasks.Columns.Add(Me.colContactProfileName)
        Me.dgTasks.ContextMenu = Me.ContextMenu1
        Me.dgTasks.DataMember = "Tasks"
        Me.dgTasks.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTasks.DataSource = Me.DsTaskSelector1
        Me.dgTasks.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTasks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTasks.Location = New System.Drawing.Point(16, 224)
        Me.dgTasks.Name = "dgTasks"
        Me.dgTasks.ReadOnly = True
        Me.dgTasks.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.dgTasks.Size = New System.Drawing.Size(742, 304)
        Me.dgTasks.TabIndex = 36
        '
        'colAssignedByUserNum
        '
        Me.colAssignedByUserNum.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAssignedByUserNum.Title = "Assigned By"
        Me.colAssignedByUserNum.VisibleIndex = 17
        Me.colAssignedByUserNum.Initialize("AssignedByUserNum")
        '
        'colAssignedByUsername
        '
        Me.colAssignedByUsername.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAssignedByUsername.Title = "Assigned By"
        Me.colAssignedByUsername.VisibleIndex = 4
        Me.colAssignedByUsername.Width = 138
        Me.colAssignedByUsername.Initialize("AssignedByUsername")
        '
        'colProfileName
        '
        Me.colProfileName.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 2
        Me.colProfileName.Width = 198
        Me.colProfileName.Initialize("ProfileName")
        '
        'colProjectName
        '
        Me.colProjectName.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProjectName.Title = "Project Name"
        Me.colProjectName.VisibleIndex = 5
        Me.colProjectName.Width = 221
        Me.colProjectName.Initialize("ProjectName")
        '
        'colTaskId
        '
        Me.colTaskId.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colTaskId.Title = "TaskId"
        Me.colTaskId.VisibleIndex = 8
        Me.colTaskId.Initialize("TaskId")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDescr.Title = "Task Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 300
        Me.colDescr.Initialize("Descr")
        '
        'colUserNum
        '
        Me.colUserNum.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colUserNum.Title = "UserNum"
        Me.colUserNum.VisibleIndex = 15
        Me.colUserNum.Initialize("UserNum")
        '
        'colPriority
        '
        Me.colPriority.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colPriority.Title = "Priority"
        Me.colPriority.VisibleIndex = 16
        Me.colPriority.Initialize("Priority")
        '
        'colMustConfirm
        '
        Me.colMustConfirm.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colMustConfirm.Title = "MustConfirm"
        Me.colMustConfirm.VisibleIndex = 18
        Me.colMustConfirm.Initialize("MustConfirm")
        '
        'colConfirmed
        '
        Me.colConfirmed.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colConfirmed.Title = "Confirmed"
        Me.colConfirmed.VisibleIndex = 13
        Me.colConfirmed.Initialize("Confirmed")
        '
        'colConfirmedDate
        '
        Me.colConfirmedDate.FormatSpecifier = "d"
        Me.colConfirmedDate.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colConfirmedDate.Title = "Confirmed Date"
        Me.colConfirmedDate.VisibleIndex = 14
        Me.colConfirmedDate.Width = 118
        Me.colConfirmedDate.Initialize("ConfirmedDate")
        '
        'colConfirmedBy
        '
        Me.colConfirmedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colConfirmedBy.Title = "ConfirmedBy"
        Me.colConfirmedBy.VisibleIndex = 19
        Me.colConfirmedBy.Initialize("ConfirmedBy")
        '
        'colTaskType
        '
        Me.colTaskType.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colTaskType.Title = "Task Type"
        Me.colTaskType.VisibleIndex = 7
        Me.colTaskType.Width = 241
        Me.colTaskType.Initialize("TaskType")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = ""
        Me.colDateCreated.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 6
        Me.colDateCreated.Width = 110
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 20
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.VisibleIndex = 21
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colDateDue
        '
        Me.colDateDue.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 0
        Me.colDateDue.Initialize("DateDue")
        '
        'colReminderFlag
        '
        Me.colReminderFlag.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colReminderFlag.Title = "ReminderFlag"
        Me.colReminderFlag.VisibleIndex = 22
        Me.colReminderFlag.Initialize("ReminderFlag")
        '
        'colReminder
        '
        Me.colReminder.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colReminder.Title = "Reminder"
        Me.colReminder.VisibleIndex = 23
        Me.colReminder.Initialize("Reminder")
        '
        'colStarted
        '
        Me.colStarted.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 11
        Me.colStarted.Initialize("Started")
        '
        'colDateStarted
        '
        Me.colDateStarted.FormatSpecifier = "d"
        Me.colDateStarted.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 12
        Me.colDateStarted.Initialize("DateStarted")
        '
        'colStartedBy
        '
        Me.colStartedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colStartedBy.Title = "StartedBy"
        Me.colStartedBy.VisibleIndex = 24
        Me.colStartedBy.Initialize("StartedBy")
        '
        'colClosed
        '
        Me.colClosed.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 9
        Me.colClosed.Initialize("Closed")
        '
        'colDateClosed
        '
        Me.colDateClosed.FormatSpecifier = "d"
        Me.colDateClosed.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateClosed.Title = "Date Closed"
        Me.colDateClosed.VisibleIndex = 10
        Me.colDateClosed.Initialize("DateClosed")
        '
        'colClosedBy
        '
        Me.colClosedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colClosedBy.Title = "ClosedBy"
        Me.colClosedBy.VisibleIndex = 25
        Me.colClosedBy.Initialize("ClosedBy")
        '
        'colGlobalTask
        '
        Me.colGlobalTask.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colGlobalTask.Title = "GlobalTask"
        Me.colGlobalTask.VisibleIndex = 26
        Me.colGlobalTask.Initialize("GlobalTask")
        '
        'colContactID
        '
        Me.colContactID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colContactID.Title = "ContactID"
        Me.colContactID.VisibleIndex = 27
        Me.colContactID.Initialize("ContactID")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 28
        Me.colProfileID.Initialize("ProfileID")
        '
        'colNotes
        '
        Me.colNotes.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 29
        Me.colNotes.Initialize("Notes")
        '
        'colProjectID
        '
        Me.colProjectID.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colProjectID.Title = "ProjectID"
        Me.colProjectID.VisibleIndex = 30
        Me.colProjectID.Initialize("ProjectID")
        '
        'colHours
        '
        Me.colHours.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colHours.Title = "Hours"
        Me.colHours.VisibleIndex = 31
        Me.colHours.Initialize("Hours")
        '
        'colIsPublic
        '
        Me.colIsPublic.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colIsPublic.Title = "Public"
        Me.colIsPublic.VisibleIndex = 33
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colAssignedBy
        '
        Me.colAssignedBy.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colAssignedBy.Title = "AssignedBy"
        Me.colAssignedBy.VisibleIndex = 34
        Me.colAssignedBy.Initialize("AssignedBy")
        '
        'colDateAssigned
        '
        Me.colDateAssigned.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colDateAssigned.Title = "DateAssigned"
        Me.colDateAssigned.VisibleIndex = 35
        Me.colDateAssigned.Initialize("DateAssigned")
        '
        'colHoursProjected
        '
        Me.colHoursProjected.SortDirection = CType(0, Xceed.Grid.SortDirection)
        Me.colHoursProjected.Title = "Hours Projected"
        Me.colHoursProjected.VisibleIndex = 32
        Me.colHoursProjected.Width = 120
        Me.colHoursProjected.Initialize("HoursProjected")
        '
        'colAssignedToUserNum
        '
        Me.colAssignedToUserNum.Title = "AssignedToUserNum"
        Me.colAssignedToUserNum.VisibleIndex = 36
        Me.colAssignedToUserNum.Width = 143
        Me.colAssignedToUserNum.Initialize("AssignedToUserNum")
        '
        'colAssignedToUsername
        '
        Me.colAssignedToUsername.Title = "Assigned To"
        Me.colAssignedToUsername.VisibleIndex = 3
        Me.colAssignedToUsername.Width = 144
        Me.colAssignedToUsername.Initialize("AssignedToUsername")
        '
        'colNotifyWhenComplete
        '
        Me.colNotifyWhenComplete.Title = "NotifyWhenComplete"
        Me.colNotifyWhenComplete.VisibleIndex = 37
        Me.colNotifyWhenComplete.Initialize("NotifyWhenComplete")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedByUserNum1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedByUsername1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileName1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectName1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaskId1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserNum1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Priority1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MustConfirm1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Confirmed1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ConfirmedDate1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ConfirmedBy1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaskType1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDue1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReminderFlag1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Reminder1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Started1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateStarted1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartedBy1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Closed1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateClosed1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ClosedBy1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GlobalTask1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContactID1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Hours1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsPublic1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedBy1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateAssigned1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HoursProjected1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToUserNum1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToUsername1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NotifyWhenComplete1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContactProfileName)
        Me.dataRowTemplate1.ReadOnly = True
        '
        'celldataRowTemplate1AssignedByUserNum1
        '
        Me.celldataRowTemplate1AssignedByUserNum1.Initialize("AssignedByUserNum")
        '
        'celldataRowTemplate1AssignedByUsername1
        '
        Me.celldataRowTemplate1AssignedByUsername1.Initialize("AssignedByUsername")
        '
        'celldataRowTemplate1ProfileName1
        '
        Me.celldataRowTemplate1ProfileName1.Initialize("ProfileName")
        '
        'celldataRowTemplate1ProjectName1
        '
        Me.celldataRowTemplate1ProjectName1.Initialize("ProjectName")
        '
        'celldataRowTemplate1TaskId1
        '
        Me.celldataRowTemplate1TaskId1.Initialize("TaskId")
        '
        'celldataRowTemplate1Descr1
        '
        Me.celldataRowTemplate1Descr1.Initialize("Descr")
        '
        'celldataRowTemplate1UserNum1
        '
        Me.celldataRowTemplate1UserNum1.Initialize("UserNum")
        '
        'celldataRowTemplate1Priority1
        '
        Me.celldataRowTemplate1Priority1.Initialize("Priority")
        '
        'celldataRowTemplate1MustConfirm1
        '
        Me.celldataRowTemplate1MustConfirm1.Initialize("MustConfirm")
        '
        'celldataRowTemplate1Confirmed1
        '
        Me.celldataRowTemplate1Confirmed1.Initialize("Confirmed")
        '
        'celldataRowTemplate1ConfirmedDate1
        '
        Me.celldataRowTemplate1ConfirmedDate1.Initialize("ConfirmedDate")
        '
        'celldataRowTemplate1ConfirmedBy1
        '
        Me.celldataRowTemplate1ConfirmedBy1.Initialize("ConfirmedBy")
        '
        'celldataRowTemplate1TaskType1
        '
        Me.celldataRowTemplate1TaskType1.Initialize("TaskType")
        '
        'celldataRowTemplate1DateCreated1
        '
        Me.celldataRowTemplate1DateCreated1.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged1
        '
        Me.celldataRowTemplate1DateChanged1.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy1
        '
        Me.celldataRowTemplate1ChangedBy1.Initialize("ChangedBy")
        '
        'celldataRowTemplate1DateDue1
        '
        Me.celldataRowTemplate1DateDue1.Initialize("DateDue")
        '
        'celldataRowTemplate1ReminderFlag1
        '
        Me.celldataRowTemplate1ReminderFlag1.Initialize("ReminderFlag")
        '
        'celldataRowTemplate1Reminder1
        '
        Me.celldataRowTemplate1Reminder1.Initialize("Reminder")
        '
        'celldataRowTemplate1Started1
        '
        Me.celldataRowTemplate1Started1.Initialize("Started")
        '
        'celldataRowTemplate1DateStarted1
        '
        Me.celldataRowTemplate1DateStarted1.Initialize("DateStarted")
        '
        'celldataRowTemplate1StartedBy1
        '
        Me.celldataRowTemplate1StartedBy1.Initialize("StartedBy")
        '
        'celldataRowTemplate1Closed1
        '
        Me.celldataRowTemplate1Closed1.Initialize("Closed")
        '
        'celldataRowTemplate1DateClosed1
        '
        Me.celldataRowTemplate1DateClosed1.Initialize("DateClosed")
        '
        'celldataRowTemplate1ClosedBy1
        '
        Me.celldataRowTemplate1ClosedBy1.Initialize("ClosedBy")
        '
        'celldataRowTemplate1GlobalTask1
        '
        Me.celldataRowTemplate1GlobalTask1.Initialize("GlobalTask")
        '
        'celldataRowTemplate1ContactID1
        '
        Me.celldataRowTemplate1ContactID1.Initialize("ContactID")
        '
        'celldataRowTemplate1ProfileID1
        '
        Me.celldataRowTemplate1ProfileID1.Initialize("ProfileID")
        '
        'celldataRowTemplate1Notes1
        '
        Me.celldataRowTemplate1Notes1.Initialize("Notes")
        '
        'celldataRowTemplate1ProjectID1
        '
        Me.celldataRowTemplate1ProjectID1.Initialize("ProjectID")
        '
        'celldataRowTemplate1Hours1
        '
        Me.celldataRowTemplate1Hours1.Initialize("Hours")
        '
        'celldataRowTemplate1IsPublic1
        '
        Me.celldataRowTemplate1IsPublic1.Initialize("IsPublic")
        '
        'celldataRowTemplate1AssignedBy1
        '
        Me.celldataRowTemplate1AssignedBy1.Initialize("AssignedBy")
        '
        'celldataRowTemplate1DateAssigned1
        '
        Me.celldataRowTemplate1DateAssigned1.Initialize("DateAssigned")
        '
        'celldataRowTemplate1HoursProjected1
        '
        Me.celldataRowTemplate1HoursProjected1.Initialize("HoursProjected")
        '
        'celldataRowTemplate1AssignedToUserNum1
        '
        Me.celldataRowTemplate1AssignedToUserNum1.Initialize("AssignedToUserNum")
        '
        'celldataRowTemplate1AssignedToUsername1
        '
        Me.celldataRowTemplate1AssignedToUsername1.Initialize("AssignedToUsername")
        '
        'celldataRowTemplate1NotifyWhenComplete1
        '
        Me.celldataRowTemplate1NotifyWhenComplete1.Initialize("NotifyWhenComplete")
        '
        'DsTasksSelector1
        '
        Me.DsTasksSelector1.DataSetName = "dsTasksSelector"
        Me.DsTasksSelector1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupByRow1.Indented = True
        Me.GroupByRow1.MaxHeight = 150
        Me.GroupByRow1.MinHeight = 40
        Me.GroupByRow1.NoGroupText = "Drag a column header here to group by that column"
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedByUserNum1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedByUsername1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectName1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaskId1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserNum1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Priority1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MustConfirm1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Confirmed1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ConfirmedDate1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ConfirmedBy1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaskType1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDue1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReminderFlag1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Reminder1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Started1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateStarted1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartedBy1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Closed1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateClosed1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ClosedBy1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GlobalTask1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContactID1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Hours1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsPublic1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedBy1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateAssigned1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HoursProjected1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToUserNum1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToUsername1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NotifyWhenComplete1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContactProfileName)
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 6000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 60
        '
        'txtKeyword
        '
        Me.txtKeyword.Location = New System.Drawing.Point(168, 32)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(232, 22)
        Me.txtKeyword.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(168, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Keyword"
        '
        'txtTaskID
        '
        Me.txtTaskID.Location = New System.Drawing.Point(16, 162)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.Size = New System.Drawing.Size(400, 22)
        Me.txtTaskID.TabIndex = 39
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(382, 17)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Task IDs (comma seperated list - ignores all other criteria)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblTimeSpan)
        Me.GroupBox1.Controls.Add(Me.ddTaskField)
        Me.GroupBox1.Controls.Add(Me.ddUser)
        Me.GroupBox1.Controls.Add(Me.dteStartDate)
        Me.GroupBox1.Controls.Add(Me.dteEndDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtKeyword)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 112)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inclusive Search Criteria"
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.FormatSpecifier = "d"
        '
        'celldataRowTemplate1DateDue
        '
        Me.celldataRowTemplate1DateDue.FormatSpecifier = "d"
        '
        'DsTaskSelector1
        '
        Me.DsTaskSelector1.DataSetName = "dsTaskSelector"
        Me.DsTaskSelector1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'colContactProfileName
        '
        Me.colContactProfileName.Title = "Organization Contact"
        Me.colContactProfileName.VisibleIndex = 38
        Me.colContactProfileName.Width = 176
        Me.colContactProfileName.Initialize("ContactProfileName")
        '
        'cellColumnManagerRow1ContactProfileName
        '
        Me.cellColumnManagerRow1ContactProfileName.Initialize("ContactProfileName")
        '
        'celldataRowTemplate1ContactProfileName
        '
        Me.celldataRowTemplate1ContactProfileName.Initialize("ContactProfileName")
        '
        'cellColumnManagerRow1AssignedByUserNum1
        '
        Me.cellColumnManagerRow1AssignedByUserNum1.Initialize("AssignedByUserNum")
        '
        'cellColumnManagerRow1AssignedByUsername1
        '
        Me.cellColumnManagerRow1AssignedByUsername1.Initialize("AssignedByUsername")
        '
        'cellColumnManagerRow1ProfileName1
        '
        Me.cellColumnManagerRow1ProfileName1.Initialize("ProfileName")
        '
        'cellColumnManagerRow1ProjectName1
        '
        Me.cellColumnManagerRow1ProjectName1.Initialize("ProjectName")
        '
        'cellColumnManagerRow1TaskId1
        '
        Me.cellColumnManagerRow1TaskId1.Initialize("TaskId")
        '
        'cellColumnManagerRow1Descr1
        '
        Me.cellColumnManagerRow1Descr1.Initialize("Descr")
        '
        'cellColumnManagerRow1UserNum1
        '
        Me.cellColumnManagerRow1UserNum1.Initialize("UserNum")
        '
        'cellColumnManagerRow1Priority1
        '
        Me.cellColumnManagerRow1Priority1.Initialize("Priority")
        '
        'cellColumnManagerRow1MustConfirm1
        '
        Me.cellColumnManagerRow1MustConfirm1.Initialize("MustConfirm")
        '
        'cellColumnManagerRow1Confirmed1
        '
        Me.cellColumnManagerRow1Confirmed1.Initialize("Confirmed")
        '
        'cellColumnManagerRow1ConfirmedDate1
        '
        Me.cellColumnManagerRow1ConfirmedDate1.Initialize("ConfirmedDate")
        '
        'cellColumnManagerRow1ConfirmedBy1
        '
        Me.cellColumnManagerRow1ConfirmedBy1.Initialize("ConfirmedBy")
        '
        'cellColumnManagerRow1TaskType1
        '
        Me.cellColumnManagerRow1TaskType1.Initialize("TaskType")
        '
        'cellColumnManagerRow1DateCreated1
        '
        Me.cellColumnManagerRow1DateCreated1.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged1
        '
        Me.cellColumnManagerRow1DateChanged1.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy1
        '
        Me.cellColumnManagerRow1ChangedBy1.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1DateDue1
        '
        Me.cellColumnManagerRow1DateDue1.Initialize("DateDue")
        '
        'cellColumnManagerRow1ReminderFlag1
        '
        Me.cellColumnManagerRow1ReminderFlag1.Initialize("ReminderFlag")
        '
        'cellColumnManagerRow1Reminder1
        '
        Me.cellColumnManagerRow1Reminder1.Initialize("Reminder")
        '
        'cellColumnManagerRow1Started1
        '
        Me.cellColumnManagerRow1Started1.Initialize("Started")
        '
        'cellColumnManagerRow1DateStarted1
        '
        Me.cellColumnManagerRow1DateStarted1.Initialize("DateStarted")
        '
        'cellColumnManagerRow1StartedBy1
        '
        Me.cellColumnManagerRow1StartedBy1.Initialize("StartedBy")
        '
        'cellColumnManagerRow1Closed1
        '
        Me.cellColumnManagerRow1Closed1.Initialize("Closed")
        '
        'cellColumnManagerRow1DateClosed1
        '
        Me.cellColumnManagerRow1DateClosed1.Initialize("DateClosed")
        '
        'cellColumnManagerRow1ClosedBy1
        '
        Me.cellColumnManagerRow1ClosedBy1.Initialize("ClosedBy")
        '
        'cellColumnManagerRow1GlobalTask1
        '
        Me.cellColumnManagerRow1GlobalTask1.Initialize("GlobalTask")
        '
        'cellColumnManagerRow1ContactID1
        '
        Me.cellColumnManagerRow1ContactID1.Initialize("ContactID")
        '
        'cellColumnManagerRow1ProfileID1
        '
        Me.cellColumnManagerRow1ProfileID1.Initialize("ProfileID")
        '
        'cellColumnManagerRow1Notes1
        '
        Me.cellColumnManagerRow1Notes1.Initialize("Notes")
        '
        'cellColumnManagerRow1ProjectID1
        '
        Me.cellColumnManagerRow1ProjectID1.Initialize("ProjectID")
        '
        'cellColumnManagerRow1Hours1
        '
        Me.cellColumnManagerRow1Hours1.Initialize("Hours")
        '
        'cellColumnManagerRow1IsPublic1
        '
        Me.cellColumnManagerRow1IsPublic1.Initialize("IsPublic")
        '
        'cellColumnManagerRow1AssignedBy1
        '
        Me.cellColumnManagerRow1AssignedBy1.Initialize("AssignedBy")
        '
        'cellColumnManagerRow1DateAssigned1
        '
        Me.cellColumnManagerRow1DateAssigned1.Initialize("DateAssigned")
        '
        'cellColumnManagerRow1HoursProjected1
        '
        Me.cellColumnManagerRow1HoursProjected1.Initialize("HoursProjected")
        '
        'cellColumnManagerRow1AssignedToUserNum1
        '
        Me.cellColumnManagerRow1AssignedToUserNum1.Initialize("AssignedToUserNum")
        '
        'cellColumnManagerRow1AssignedToUsername1
        '
        Me.cellColumnManagerRow1AssignedToUsername1.Initialize("AssignedToUsername")
        '
        'cellColumnManagerRow1NotifyWhenComplete1
        '
        Me.cellColumnManagerRow1NotifyWhenComplete1.Initialize("NotifyWhenComplete")
        '
        'frmTasksBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(772, 540)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTaskID)
        Me.Controls.Add(Me.dgTasks)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstvColorLegend)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmTasksBrowser"
        Me.Text = "Tasks Selector"
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTasksSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsTaskSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
