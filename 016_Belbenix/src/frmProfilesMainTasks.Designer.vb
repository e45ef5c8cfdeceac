<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfilesMainTasks
    Inherits Belbenix.WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfilesMainTasks))
        Me.mnuTasks = New System.Windows.Forms.ContextMenu()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.MenuItem50 = New System.Windows.Forms.MenuItem()
        Me.MenuItem62 = New System.Windows.Forms.MenuItem()
        Me.MenuItem63 = New System.Windows.Forms.MenuItem()
        Me.MenuItem65 = New System.Windows.Forms.MenuItem()
        Me.MenuItem66 = New System.Windows.Forms.MenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.dgTasks = New Xceed.Grid.GridControl()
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
        Me.colNotifyWhenComplete = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedByUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedByUsername = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUserNum = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUsername = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName = New Xceed.Grid.DataBoundColumn()
        Me.colProjectName = New Xceed.Grid.DataBoundColumn()
        Me.colContactProfileName = New Xceed.Grid.DataBoundColumn()
        Me.DataRow4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate11TaskId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11UserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Priority = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11MustConfirm = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Confirmed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ConfirmedDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ConfirmedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11TaskType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ReminderFlag = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Reminder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Started = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateStarted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11StartedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Closed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateClosed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ClosedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11GlobalTask = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ContactID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11Hours = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11AssignedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11DateAssigned = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11HoursProjected = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate11NotifyWhenComplete = New Xceed.Grid.DataCell()
        Me.cellDataRow4AssignedByUserNum = New Xceed.Grid.DataCell()
        Me.cellDataRow4AssignedByUsername = New Xceed.Grid.DataCell()
        Me.cellDataRow4AssignedToUserNum = New Xceed.Grid.DataCell()
        Me.cellDataRow4AssignedToUsername = New Xceed.Grid.DataCell()
        Me.cellDataRow4ProfileName = New Xceed.Grid.DataCell()
        Me.cellDataRow4ProjectName = New Xceed.Grid.DataCell()
        Me.cellDataRow4ContactProfileName = New Xceed.Grid.DataCell()
        Me.DsTaskSelector1 = New Belbenix.dsTaskSelector()
        Me.GroupByRow4 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow14TaskId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Priority = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14MustConfirm = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Confirmed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ConfirmedDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ConfirmedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ReminderFlag = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Reminder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14StartedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateClosed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ClosedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14GlobalTask = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14Hours = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14AssignedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14DateAssigned = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14HoursProjected = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow14NotifyWhenComplete = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AssignedByUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AssignedByUsername = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AssignedToUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AssignedToUsername = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ContactProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.DsTasks1 = New Belbenix.dsTasks()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmdRefreshTasks = New System.Windows.Forms.Button()
        Me.dteTaskEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteTaskStartDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdExcelTasks = New System.Windows.Forms.Button()
        Me.txtOpenTasks = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTasksDisabledOverlay = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.dgTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTaskSelector1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTasks1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuTasks
        '
        Me.mnuTasks.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem49, Me.MenuItem50, Me.MenuItem62, Me.MenuItem63, Me.MenuItem65, Me.MenuItem66})
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 0
        Me.MenuItem49.Text = "New Task"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 1
        Me.MenuItem50.Text = "View Selected Tasks"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 2
        Me.MenuItem62.Text = "-"
        '
        'MenuItem63
        '
        Me.MenuItem63.Index = 3
        Me.MenuItem63.Text = "Add Task Hours To Selected Task"
        '
        'MenuItem65
        '
        Me.MenuItem65.Index = 4
        Me.MenuItem65.Text = "Update Selected Task(s) Date Due"
        '
        'MenuItem66
        '
        Me.MenuItem66.Index = 5
        Me.MenuItem66.Text = "Flag Selected Tasks As Closed (notification will not be sent)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Open Tasks:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'dgTasks
        '
        Me.dgTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.dgTasks.Columns.Add(Me.colNotifyWhenComplete)
        Me.dgTasks.Columns.Add(Me.colAssignedByUserNum)
        Me.dgTasks.Columns.Add(Me.colAssignedByUsername)
        Me.dgTasks.Columns.Add(Me.colAssignedToUserNum)
        Me.dgTasks.Columns.Add(Me.colAssignedToUsername)
        Me.dgTasks.Columns.Add(Me.colProfileName)
        Me.dgTasks.Columns.Add(Me.colProjectName)
        Me.dgTasks.Columns.Add(Me.colContactProfileName)
        Me.dgTasks.ContextMenu = Me.mnuTasks
        Me.dgTasks.DataMember = "Tasks"
        Me.dgTasks.DataRowTemplate = Me.DataRow4
        Me.dgTasks.DataSource = Me.DsTaskSelector1
        Me.dgTasks.FixedHeaderRows.Add(Me.GroupByRow4)
        Me.dgTasks.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgTasks.Location = New System.Drawing.Point(2, 58)
        Me.dgTasks.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dgTasks.Name = "dgTasks"
        Me.dgTasks.ReadOnly = True
        Me.dgTasks.Size = New System.Drawing.Size(556, 320)
        Me.dgTasks.TabIndex = 48
        '
        'colTaskId
        '
        Me.colTaskId.Title = "TaskId"
        Me.colTaskId.VisibleIndex = 5
        Me.colTaskId.Initialize("TaskId")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 1
        Me.colDescr.Width = 262
        Me.colDescr.Initialize("Descr")
        '
        'colUserNum
        '
        Me.colUserNum.Title = "UserNum"
        Me.colUserNum.VisibleIndex = 31
        Me.colUserNum.Initialize("UserNum")
        '
        'colPriority
        '
        Me.colPriority.Title = "Priority"
        Me.colPriority.VisibleIndex = 3
        Me.colPriority.Initialize("Priority")
        '
        'colMustConfirm
        '
        Me.colMustConfirm.Title = "MustConfirm"
        Me.colMustConfirm.VisibleIndex = 4
        Me.colMustConfirm.Initialize("MustConfirm")
        '
        'colConfirmed
        '
        Me.colConfirmed.Title = "Confirmed"
        Me.colConfirmed.VisibleIndex = 6
        Me.colConfirmed.Initialize("Confirmed")
        '
        'colConfirmedDate
        '
        Me.colConfirmedDate.FormatSpecifier = "d"
        Me.colConfirmedDate.Title = "Confirmed Date"
        Me.colConfirmedDate.VisibleIndex = 7
        Me.colConfirmedDate.Initialize("ConfirmedDate")
        '
        'colConfirmedBy
        '
        Me.colConfirmedBy.Title = "ConfirmedBy"
        Me.colConfirmedBy.Visible = False
        Me.colConfirmedBy.VisibleIndex = 8
        Me.colConfirmedBy.Initialize("ConfirmedBy")
        '
        'colTaskType
        '
        Me.colTaskType.Title = "TaskType"
        Me.colTaskType.VisibleIndex = 0
        Me.colTaskType.Width = 150
        Me.colTaskType.Initialize("TaskType")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 9
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 10
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 11
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colDateDue
        '
        Me.colDateDue.FormatSpecifier = "d"
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 12
        Me.colDateDue.Initialize("DateDue")
        '
        'colReminderFlag
        '
        Me.colReminderFlag.Title = "Reminder Flag"
        Me.colReminderFlag.VisibleIndex = 13
        Me.colReminderFlag.Width = 113
        Me.colReminderFlag.Initialize("ReminderFlag")
        '
        'colReminder
        '
        Me.colReminder.FormatSpecifier = "d"
        Me.colReminder.Title = "Reminder Date"
        Me.colReminder.VisibleIndex = 14
        Me.colReminder.Width = 124
        Me.colReminder.Initialize("Reminder")
        '
        'colStarted
        '
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 15
        Me.colStarted.Initialize("Started")
        '
        'colDateStarted
        '
        Me.colDateStarted.FormatSpecifier = "d"
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 16
        Me.colDateStarted.Initialize("DateStarted")
        '
        'colStartedBy
        '
        Me.colStartedBy.FormatSpecifier = ""
        Me.colStartedBy.Title = "StartedBy"
        Me.colStartedBy.Visible = False
        Me.colStartedBy.VisibleIndex = 17
        Me.colStartedBy.Initialize("StartedBy")
        '
        'colClosed
        '
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 18
        Me.colClosed.Initialize("Closed")
        '
        'colDateClosed
        '
        Me.colDateClosed.FormatSpecifier = "d"
        Me.colDateClosed.Title = "Date Closed"
        Me.colDateClosed.VisibleIndex = 19
        Me.colDateClosed.Initialize("DateClosed")
        '
        'colClosedBy
        '
        Me.colClosedBy.Title = "Closed By"
        Me.colClosedBy.Visible = False
        Me.colClosedBy.VisibleIndex = 20
        Me.colClosedBy.Initialize("ClosedBy")
        '
        'colGlobalTask
        '
        Me.colGlobalTask.Title = "Global Task"
        Me.colGlobalTask.VisibleIndex = 21
        Me.colGlobalTask.Initialize("GlobalTask")
        '
        'colContactID
        '
        Me.colContactID.Title = "ContactID"
        Me.colContactID.Visible = False
        Me.colContactID.VisibleIndex = 22
        Me.colContactID.Initialize("ContactID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 23
        Me.colProfileID.Initialize("ProfileID")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 2
        Me.colNotes.Width = 419
        Me.colNotes.Initialize("Notes")
        '
        'colProjectID
        '
        Me.colProjectID.Title = "Project ID"
        Me.colProjectID.VisibleIndex = 24
        Me.colProjectID.Initialize("ProjectID")
        '
        'colHours
        '
        Me.colHours.Title = "Hours"
        Me.colHours.VisibleIndex = 25
        Me.colHours.Initialize("Hours")
        '
        'colIsPublic
        '
        Me.colIsPublic.Title = "IsPublic"
        Me.colIsPublic.VisibleIndex = 26
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colAssignedBy
        '
        Me.colAssignedBy.Title = "Assigned By"
        Me.colAssignedBy.Visible = False
        Me.colAssignedBy.VisibleIndex = 27
        Me.colAssignedBy.Width = 121
        Me.colAssignedBy.Initialize("AssignedBy")
        '
        'colDateAssigned
        '
        Me.colDateAssigned.FormatSpecifier = "d"
        Me.colDateAssigned.Title = "Date Assigned"
        Me.colDateAssigned.VisibleIndex = 28
        Me.colDateAssigned.Width = 118
        Me.colDateAssigned.Initialize("DateAssigned")
        '
        'colHoursProjected
        '
        Me.colHoursProjected.Title = "Hours Projected"
        Me.colHoursProjected.VisibleIndex = 29
        Me.colHoursProjected.Width = 139
        Me.colHoursProjected.Initialize("HoursProjected")
        '
        'colNotifyWhenComplete
        '
        Me.colNotifyWhenComplete.Title = "Notify When Complete"
        Me.colNotifyWhenComplete.VisibleIndex = 30
        Me.colNotifyWhenComplete.Width = 160
        Me.colNotifyWhenComplete.Initialize("NotifyWhenComplete")
        '
        'colAssignedByUserNum
        '
        Me.colAssignedByUserNum.Title = "Assigned By UserNum"
        Me.colAssignedByUserNum.VisibleIndex = 32
        Me.colAssignedByUserNum.Initialize("AssignedByUserNum")
        '
        'colAssignedByUsername
        '
        Me.colAssignedByUsername.Title = "Assigned By"
        Me.colAssignedByUsername.VisibleIndex = 33
        Me.colAssignedByUsername.Initialize("AssignedByUsername")
        '
        'colAssignedToUserNum
        '
        Me.colAssignedToUserNum.Title = "Assigned To UserNum"
        Me.colAssignedToUserNum.VisibleIndex = 34
        Me.colAssignedToUserNum.Initialize("AssignedToUserNum")
        '
        'colAssignedToUsername
        '
        Me.colAssignedToUsername.Title = "Assigned To"
        Me.colAssignedToUsername.VisibleIndex = 35
        Me.colAssignedToUsername.Initialize("AssignedToUsername")
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 36
        Me.colProfileName.Initialize("ProfileName")
        '
        'colProjectName
        '
        Me.colProjectName.Title = "Project Name"
        Me.colProjectName.VisibleIndex = 37
        Me.colProjectName.Initialize("ProjectName")
        '
        'colContactProfileName
        '
        Me.colContactProfileName.Title = "Organization Contact"
        Me.colContactProfileName.VisibleIndex = 38
        Me.colContactProfileName.Width = 192
        Me.colContactProfileName.Initialize("ContactProfileName")
        '
        'DataRow4
        '
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11TaskId)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Descr)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11UserNum)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Priority)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11MustConfirm)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Confirmed)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ConfirmedDate)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ConfirmedBy)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11TaskType)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateCreated)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateChanged)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ChangedBy)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateDue)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ReminderFlag)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Reminder)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Started)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateStarted)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11StartedBy)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Closed)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateClosed)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ClosedBy)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11GlobalTask)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ContactID)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ProfileID)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Notes)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11ProjectID)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11Hours)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11IsPublic)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11AssignedBy)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11DateAssigned)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11HoursProjected)
        Me.DataRow4.Cells.Add(Me.celldataRowTemplate11NotifyWhenComplete)
        Me.DataRow4.Cells.Add(Me.cellDataRow4AssignedByUserNum)
        Me.DataRow4.Cells.Add(Me.cellDataRow4AssignedByUsername)
        Me.DataRow4.Cells.Add(Me.cellDataRow4AssignedToUserNum)
        Me.DataRow4.Cells.Add(Me.cellDataRow4AssignedToUsername)
        Me.DataRow4.Cells.Add(Me.cellDataRow4ProfileName)
        Me.DataRow4.Cells.Add(Me.cellDataRow4ProjectName)
        Me.DataRow4.Cells.Add(Me.cellDataRow4ContactProfileName)
        '
        'celldataRowTemplate11TaskId
        '
        Me.celldataRowTemplate11TaskId.Initialize("TaskId")
        '
        'celldataRowTemplate11Descr
        '
        Me.celldataRowTemplate11Descr.Initialize("Descr")
        '
        'celldataRowTemplate11UserNum
        '
        Me.celldataRowTemplate11UserNum.Initialize("UserNum")
        '
        'celldataRowTemplate11Priority
        '
        Me.celldataRowTemplate11Priority.Initialize("Priority")
        '
        'celldataRowTemplate11MustConfirm
        '
        Me.celldataRowTemplate11MustConfirm.Initialize("MustConfirm")
        '
        'celldataRowTemplate11Confirmed
        '
        Me.celldataRowTemplate11Confirmed.Initialize("Confirmed")
        '
        'celldataRowTemplate11ConfirmedDate
        '
        Me.celldataRowTemplate11ConfirmedDate.Initialize("ConfirmedDate")
        '
        'celldataRowTemplate11ConfirmedBy
        '
        Me.celldataRowTemplate11ConfirmedBy.Initialize("ConfirmedBy")
        '
        'celldataRowTemplate11TaskType
        '
        Me.celldataRowTemplate11TaskType.Initialize("TaskType")
        '
        'celldataRowTemplate11DateCreated
        '
        Me.celldataRowTemplate11DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate11DateChanged
        '
        Me.celldataRowTemplate11DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate11ChangedBy
        '
        Me.celldataRowTemplate11ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate11DateDue
        '
        Me.celldataRowTemplate11DateDue.Initialize("DateDue")
        '
        'celldataRowTemplate11ReminderFlag
        '
        Me.celldataRowTemplate11ReminderFlag.Initialize("ReminderFlag")
        '
        'celldataRowTemplate11Reminder
        '
        Me.celldataRowTemplate11Reminder.Initialize("Reminder")
        '
        'celldataRowTemplate11Started
        '
        Me.celldataRowTemplate11Started.Initialize("Started")
        '
        'celldataRowTemplate11DateStarted
        '
        Me.celldataRowTemplate11DateStarted.Initialize("DateStarted")
        '
        'celldataRowTemplate11StartedBy
        '
        Me.celldataRowTemplate11StartedBy.Initialize("StartedBy")
        '
        'celldataRowTemplate11Closed
        '
        Me.celldataRowTemplate11Closed.Initialize("Closed")
        '
        'celldataRowTemplate11DateClosed
        '
        Me.celldataRowTemplate11DateClosed.Initialize("DateClosed")
        '
        'celldataRowTemplate11ClosedBy
        '
        Me.celldataRowTemplate11ClosedBy.Initialize("ClosedBy")
        '
        'celldataRowTemplate11GlobalTask
        '
        Me.celldataRowTemplate11GlobalTask.Initialize("GlobalTask")
        '
        'celldataRowTemplate11ContactID
        '
        Me.celldataRowTemplate11ContactID.Initialize("ContactID")
        '
        'celldataRowTemplate11ProfileID
        '
        Me.celldataRowTemplate11ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate11Notes
        '
        Me.celldataRowTemplate11Notes.Initialize("Notes")
        '
        'celldataRowTemplate11ProjectID
        '
        Me.celldataRowTemplate11ProjectID.Initialize("ProjectID")
        '
        'celldataRowTemplate11Hours
        '
        Me.celldataRowTemplate11Hours.Initialize("Hours")
        '
        'celldataRowTemplate11IsPublic
        '
        Me.celldataRowTemplate11IsPublic.Initialize("IsPublic")
        '
        'celldataRowTemplate11AssignedBy
        '
        Me.celldataRowTemplate11AssignedBy.Initialize("AssignedBy")
        '
        'celldataRowTemplate11DateAssigned
        '
        Me.celldataRowTemplate11DateAssigned.Initialize("DateAssigned")
        '
        'celldataRowTemplate11HoursProjected
        '
        Me.celldataRowTemplate11HoursProjected.Initialize("HoursProjected")
        '
        'celldataRowTemplate11NotifyWhenComplete
        '
        Me.celldataRowTemplate11NotifyWhenComplete.Initialize("NotifyWhenComplete")
        '
        'cellDataRow4AssignedByUserNum
        '
        Me.cellDataRow4AssignedByUserNum.Initialize("AssignedByUserNum")
        '
        'cellDataRow4AssignedByUsername
        '
        Me.cellDataRow4AssignedByUsername.Initialize("AssignedByUsername")
        '
        'cellDataRow4AssignedToUserNum
        '
        Me.cellDataRow4AssignedToUserNum.Initialize("AssignedToUserNum")
        '
        'cellDataRow4AssignedToUsername
        '
        Me.cellDataRow4AssignedToUsername.Initialize("AssignedToUsername")
        '
        'cellDataRow4ProfileName
        '
        Me.cellDataRow4ProfileName.Initialize("ProfileName")
        '
        'cellDataRow4ProjectName
        '
        Me.cellDataRow4ProjectName.Initialize("ProjectName")
        '
        'cellDataRow4ContactProfileName
        '
        Me.cellDataRow4ContactProfileName.Initialize("ContactProfileName")
        '
        'DsTaskSelector1
        '
        Me.DsTaskSelector1.DataSetName = "dsTaskSelector"
        Me.DsTaskSelector1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow4
        '
        Me.GroupByRow4.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14TaskId)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Descr)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14UserNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Priority)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14MustConfirm)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Confirmed)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ConfirmedDate)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ConfirmedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14TaskType)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateCreated)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateChanged)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ChangedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateDue)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ReminderFlag)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Reminder)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Started)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateStarted)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14StartedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Closed)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateClosed)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ClosedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14GlobalTask)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ContactID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ProfileID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Notes)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14ProjectID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14Hours)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14IsPublic)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14AssignedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14DateAssigned)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14HoursProjected)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow14NotifyWhenComplete)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AssignedByUserNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AssignedByUsername)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AssignedToUserNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AssignedToUsername)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ProfileName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ProjectName)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ContactProfileName)
        '
        'cellColumnManagerRow14TaskId
        '
        Me.cellColumnManagerRow14TaskId.Initialize("TaskId")
        '
        'cellColumnManagerRow14Descr
        '
        Me.cellColumnManagerRow14Descr.Initialize("Descr")
        '
        'cellColumnManagerRow14UserNum
        '
        Me.cellColumnManagerRow14UserNum.Initialize("UserNum")
        '
        'cellColumnManagerRow14Priority
        '
        Me.cellColumnManagerRow14Priority.Initialize("Priority")
        '
        'cellColumnManagerRow14MustConfirm
        '
        Me.cellColumnManagerRow14MustConfirm.Initialize("MustConfirm")
        '
        'cellColumnManagerRow14Confirmed
        '
        Me.cellColumnManagerRow14Confirmed.Initialize("Confirmed")
        '
        'cellColumnManagerRow14ConfirmedDate
        '
        Me.cellColumnManagerRow14ConfirmedDate.Initialize("ConfirmedDate")
        '
        'cellColumnManagerRow14ConfirmedBy
        '
        Me.cellColumnManagerRow14ConfirmedBy.Initialize("ConfirmedBy")
        '
        'cellColumnManagerRow14TaskType
        '
        Me.cellColumnManagerRow14TaskType.Initialize("TaskType")
        '
        'cellColumnManagerRow14DateCreated
        '
        Me.cellColumnManagerRow14DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow14DateChanged
        '
        Me.cellColumnManagerRow14DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow14ChangedBy
        '
        Me.cellColumnManagerRow14ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow14DateDue
        '
        Me.cellColumnManagerRow14DateDue.Initialize("DateDue")
        '
        'cellColumnManagerRow14ReminderFlag
        '
        Me.cellColumnManagerRow14ReminderFlag.Initialize("ReminderFlag")
        '
        'cellColumnManagerRow14Reminder
        '
        Me.cellColumnManagerRow14Reminder.Initialize("Reminder")
        '
        'cellColumnManagerRow14Started
        '
        Me.cellColumnManagerRow14Started.Initialize("Started")
        '
        'cellColumnManagerRow14DateStarted
        '
        Me.cellColumnManagerRow14DateStarted.Initialize("DateStarted")
        '
        'cellColumnManagerRow14StartedBy
        '
        Me.cellColumnManagerRow14StartedBy.Initialize("StartedBy")
        '
        'cellColumnManagerRow14Closed
        '
        Me.cellColumnManagerRow14Closed.Initialize("Closed")
        '
        'cellColumnManagerRow14DateClosed
        '
        Me.cellColumnManagerRow14DateClosed.Initialize("DateClosed")
        '
        'cellColumnManagerRow14ClosedBy
        '
        Me.cellColumnManagerRow14ClosedBy.Initialize("ClosedBy")
        '
        'cellColumnManagerRow14GlobalTask
        '
        Me.cellColumnManagerRow14GlobalTask.Initialize("GlobalTask")
        '
        'cellColumnManagerRow14ContactID
        '
        Me.cellColumnManagerRow14ContactID.Initialize("ContactID")
        '
        'cellColumnManagerRow14ProfileID
        '
        Me.cellColumnManagerRow14ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow14Notes
        '
        Me.cellColumnManagerRow14Notes.Initialize("Notes")
        '
        'cellColumnManagerRow14ProjectID
        '
        Me.cellColumnManagerRow14ProjectID.Initialize("ProjectID")
        '
        'cellColumnManagerRow14Hours
        '
        Me.cellColumnManagerRow14Hours.Initialize("Hours")
        '
        'cellColumnManagerRow14IsPublic
        '
        Me.cellColumnManagerRow14IsPublic.Initialize("IsPublic")
        '
        'cellColumnManagerRow14AssignedBy
        '
        Me.cellColumnManagerRow14AssignedBy.Initialize("AssignedBy")
        '
        'cellColumnManagerRow14DateAssigned
        '
        Me.cellColumnManagerRow14DateAssigned.Initialize("DateAssigned")
        '
        'cellColumnManagerRow14HoursProjected
        '
        Me.cellColumnManagerRow14HoursProjected.Initialize("HoursProjected")
        '
        'cellColumnManagerRow14NotifyWhenComplete
        '
        Me.cellColumnManagerRow14NotifyWhenComplete.Initialize("NotifyWhenComplete")
        '
        'cellColumnManagerRow4AssignedByUserNum
        '
        Me.cellColumnManagerRow4AssignedByUserNum.Initialize("AssignedByUserNum")
        '
        'cellColumnManagerRow4AssignedByUsername
        '
        Me.cellColumnManagerRow4AssignedByUsername.Initialize("AssignedByUsername")
        '
        'cellColumnManagerRow4AssignedToUserNum
        '
        Me.cellColumnManagerRow4AssignedToUserNum.Initialize("AssignedToUserNum")
        '
        'cellColumnManagerRow4AssignedToUsername
        '
        Me.cellColumnManagerRow4AssignedToUsername.Initialize("AssignedToUsername")
        '
        'cellColumnManagerRow4ProfileName
        '
        Me.cellColumnManagerRow4ProfileName.Initialize("ProfileName")
        '
        'cellColumnManagerRow4ProjectName
        '
        Me.cellColumnManagerRow4ProjectName.Initialize("ProjectName")
        '
        'cellColumnManagerRow4ContactProfileName
        '
        Me.cellColumnManagerRow4ContactProfileName.Initialize("ContactProfileName")
        '
        'DsTasks1
        '
        Me.DsTasks1.DataSetName = "dsTasks"
        Me.DsTasks1.EnforceConstraints = False
        Me.DsTasks1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTasks1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(103, 8)
        Me.Label44.Margin = New System.Windows.Forms.Padding(0, 8, 0, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 17)
        Me.Label44.TabIndex = 47
        Me.Label44.Text = "And"
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(8, 8)
        Me.Label45.Margin = New System.Windows.Forms.Padding(0, 8, 0, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(112, 17)
        Me.Label45.TabIndex = 46
        Me.Label45.Text = "Tasks  Between:"
        '
        'cmdRefreshTasks
        '
        Me.cmdRefreshTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefreshTasks.AutoSize = True
        Me.cmdRefreshTasks.Location = New System.Drawing.Point(359, 3)
        Me.cmdRefreshTasks.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdRefreshTasks.Name = "cmdRefreshTasks"
        Me.cmdRefreshTasks.Size = New System.Drawing.Size(68, 27)
        Me.cmdRefreshTasks.TabIndex = 45
        Me.cmdRefreshTasks.Text = "Refresh"
        '
        'dteTaskEndDate
        '
        Me.dteTaskEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteTaskEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTaskEndDate.Location = New System.Drawing.Point(256, 5)
        Me.dteTaskEndDate.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.dteTaskEndDate.Name = "dteTaskEndDate"
        Me.dteTaskEndDate.Size = New System.Drawing.Size(103, 22)
        Me.dteTaskEndDate.TabIndex = 44
        '
        'dteTaskStartDate
        '
        Me.dteTaskStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dteTaskStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTaskStartDate.Location = New System.Drawing.Point(0, 5)
        Me.dteTaskStartDate.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.dteTaskStartDate.Name = "dteTaskStartDate"
        Me.dteTaskStartDate.Size = New System.Drawing.Size(103, 22)
        Me.dteTaskStartDate.TabIndex = 43
        '
        'cmdExcelTasks
        '
        Me.cmdExcelTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelTasks.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelTasks.Image = CType(resources.GetObject("cmdExcelTasks.Image"), System.Drawing.Image)
        Me.cmdExcelTasks.Location = New System.Drawing.Point(171, 0)
        Me.cmdExcelTasks.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdExcelTasks.Name = "cmdExcelTasks"
        Me.cmdExcelTasks.Size = New System.Drawing.Size(18, 21)
        Me.cmdExcelTasks.TabIndex = 42
        '
        'txtOpenTasks
        '
        Me.txtOpenTasks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpenTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpenTasks.Location = New System.Drawing.Point(93, 0)
        Me.txtOpenTasks.Margin = New System.Windows.Forms.Padding(0)
        Me.txtOpenTasks.Name = "txtOpenTasks"
        Me.txtOpenTasks.ReadOnly = True
        Me.txtOpenTasks.Size = New System.Drawing.Size(78, 22)
        Me.txtOpenTasks.TabIndex = 41
        Me.txtOpenTasks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 8)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(232, 17)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "TASKS INVOLVING THIS PROFILE:"
        '
        'lblTasksDisabledOverlay
        '
        Me.lblTasksDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTasksDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblTasksDisabledOverlay.Name = "lblTasksDisabledOverlay"
        Me.lblTasksDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.lblTasksDisabledOverlay.Size = New System.Drawing.Size(561, 383)
        Me.lblTasksDisabledOverlay.TabIndex = 50
        Me.lblTasksDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
    "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100."
        Me.lblTasksDisabledOverlay.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdRefreshTasks)
        Me.FlowLayoutPanel1.Controls.Add(Me.dteTaskEndDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label45)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(174, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(387, 33)
        Me.FlowLayoutPanel1.TabIndex = 51
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.dteTaskStartDate)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label44)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(120, 0)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(136, 33)
        Me.FlowLayoutPanel2.TabIndex = 46
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.Controls.Add(Me.cmdExcelTasks)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtOpenTasks)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel3.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(372, 33)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(189, 22)
        Me.FlowLayoutPanel3.TabIndex = 52
        '
        'frmProfilesMainTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 383)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgTasks)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTasksDisabledOverlay)
        Me.Name = "frmProfilesMainTasks"
        Me.Text = "Profile Tasks"
        CType(Me.dgTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTaskSelector1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTasks1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuTasks As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem63 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem65 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem66 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents dgTasks As Xceed.Grid.GridControl
    Friend WithEvents colTaskId As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPriority As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMustConfirm As Xceed.Grid.DataBoundColumn
    Friend WithEvents colConfirmed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colConfirmedDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colConfirmedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaskType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReminderFlag As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReminder As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateStarted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStartedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateClosed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colGlobalTask As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContactID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colHours As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIsPublic As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateAssigned As Xceed.Grid.DataBoundColumn
    Friend WithEvents colHoursProjected As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotifyWhenComplete As Xceed.Grid.DataBoundColumn
    Friend WithEvents DataRow4 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate11TaskId As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11UserNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Priority As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11MustConfirm As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Confirmed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ConfirmedDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ConfirmedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11TaskType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateDue As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ReminderFlag As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Reminder As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Started As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateStarted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11StartedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Closed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateClosed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ClosedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11GlobalTask As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ContactID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Notes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11ProjectID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11Hours As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11IsPublic As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11AssignedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11DateAssigned As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11HoursProjected As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate11NotifyWhenComplete As Xceed.Grid.DataCell
    Friend WithEvents DsTasks1 As Belbenix.dsTasks
    Friend WithEvents GroupByRow4 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow4 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow14TaskId As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14UserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Priority As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14MustConfirm As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Confirmed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ConfirmedDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ConfirmedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14TaskType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ReminderFlag As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Reminder As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Started As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateStarted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14StartedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Closed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateClosed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ClosedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14GlobalTask As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ContactID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14Hours As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14IsPublic As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14AssignedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14DateAssigned As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14HoursProjected As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow14NotifyWhenComplete As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cmdRefreshTasks As System.Windows.Forms.Button
    Friend WithEvents dteTaskEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteTaskStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdExcelTasks As System.Windows.Forms.Button
    Friend WithEvents txtOpenTasks As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colAssignedByUserNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedByUsername As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToUserNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToUsername As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContactProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellDataRow4AssignedByUserNum As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4AssignedByUsername As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4AssignedToUserNum As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4AssignedToUsername As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4ProfileName As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4ProjectName As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow4ContactProfileName As Xceed.Grid.DataCell
    Friend WithEvents DsTaskSelector1 As Belbenix.dsTaskSelector
    Friend WithEvents lblTasksDisabledOverlay As Label
    Friend WithEvents cellColumnManagerRow4AssignedByUserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4AssignedByUsername As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4AssignedToUserNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4AssignedToUsername As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ProjectName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ContactProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
End Class
