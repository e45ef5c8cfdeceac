Partial Class frmStartUp
    Inherits WC_WindowsForm

    Private Sub InitializeComponentPart4()
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3AssignedBy3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3DateAssigned3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3HoursProjected3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3Expr13)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3Expr23)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3Expr33)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3Expr43)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3FontColor3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3BackColor3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3CustStatus3)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3AssignedToUsername4)
        CType(Me.ColumnManagerRow3, Xceed.Grid.CellRow).Cells.Add(Me.cellColumnManagerRow3ContactProfileName4)
        '
        'TabPage8
        '
        TabPage8.Controls.Add(PictureBox1)
        TabPage8.Controls.Add(lstvColorLegend)
        TabPage8.Controls.Add(cmdExcelExport)
        TabPage8.Controls.Add(lnkUsersGroup)
        TabPage8.Controls.Add(lblTaskLegend)
        TabPage8.Location = New System.Drawing.Point(4, 23)
        TabPage8.Name = "TabPage8"
        TabPage8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        TabPage8.Size = New System.Drawing.Size(701, 424)
        TabPage8.TabIndex = 3
        TabPage8.Text = "Task Legend"
        TabPage8.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        PictureBox1.Location = New System.Drawing.Point(178, 3)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(68, 25)
        PictureBox1.TabIndex = 24
        PictureBox1.TabStop = False
        PictureBox1.Visible = False
        '
        'cmdExcelExport
        '
        cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        cmdExcelExport.Location = New System.Drawing.Point(695, 5)
        cmdExcelExport.Name = "cmdExcelExport"
        cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        cmdExcelExport.TabIndex = 33
        cmdExcelExport.Visible = False
        '
        'lnkUsersGroup
        '
        lnkUsersGroup.ActiveLinkColor = System.Drawing.Color.Blue
        lnkUsersGroup.AutoSize = True
        lnkUsersGroup.DisabledLinkColor = System.Drawing.Color.Blue
        lnkUsersGroup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lnkUsersGroup.Location = New System.Drawing.Point(276, 14)
        lnkUsersGroup.Name = "lnkUsersGroup"
        lnkUsersGroup.Size = New System.Drawing.Size(364, 14)
        lnkUsersGroup.TabIndex = 24
        lnkUsersGroup.TabStop = True
        lnkUsersGroup.Text = "New to SyvaTix?  Watch training videos here..."
        lnkUsersGroup.Visible = False
        lnkUsersGroup.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblTaskLegend
        '
        lblTaskLegend.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTaskLegend.Location = New System.Drawing.Point(3, 15)
        lblTaskLegend.Name = "lblTaskLegend"
        lblTaskLegend.Size = New System.Drawing.Size(100, 16)
        lblTaskLegend.TabIndex = 22
        lblTaskLegend.Text = "Task Legend"
        lblTaskLegend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebBrowser1
        '
        WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        WebBrowser1.Location = New System.Drawing.Point(3, 3)
        WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        WebBrowser1.Name = "WebBrowser1"
        WebBrowser1.Size = New System.Drawing.Size(701, 426)
        WebBrowser1.TabIndex = 0
        '
        'lnkMangageDashboardReports
        '
        lnkMangageDashboardReports.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lnkMangageDashboardReports.AutoSize = True
        lnkMangageDashboardReports.Location = New System.Drawing.Point(531, 7)
        lnkMangageDashboardReports.Name = "lnkMangageDashboardReports"
        lnkMangageDashboardReports.Size = New System.Drawing.Size(204, 14)
        lnkMangageDashboardReports.TabIndex = 30
        lnkMangageDashboardReports.TabStop = True
        lnkMangageDashboardReports.Text = "Manage My Dashboard Reports"
        lnkMangageDashboardReports.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ContextMenu1
        '
        ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem7, Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem9, Me.MenuItem1, Me.MenuItem6, Me.MenuItem2, Me.MenuItem10, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "Create New Task"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Add Task Hours To Selected Task"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 2
        Me.MenuItem26.Text = "Update Selected Task(s) Date Due"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 3
        Me.MenuItem27.Text = "Flag Selected Tasks As Closed (notification will not be sent)"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 4
        Me.MenuItem28.Text = "Assign Selected Task(s) to a User"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 5
        Me.MenuItem9.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 6
        Me.MenuItem1.Text = "View Selected Tasks"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "View Project"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 9
        Me.MenuItem10.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 10
        Me.MenuItem3.Text = "View Profile"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 11
        Me.MenuItem4.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 12
        Me.MenuItem5.Text = "Refresh Tasks"
        '
        'SqlConnection1
        '
        SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        SqlCommand1.Connection = SqlConnection1
        '
        'daTaskStartUp
        '
        Me.daTaskStartUp.SelectCommand = Me.SqlSelectCommand1
        Me.daTaskStartUp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Tasks", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AssignedByUserNum", "AssignedByUserNum"), New System.Data.Common.DataColumnMapping("AssignedByUsername", "AssignedByUsername"), New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("ProjectName", "ProjectName"), New System.Data.Common.DataColumnMapping("TaskId", "TaskId"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("Priority", "Priority"), New System.Data.Common.DataColumnMapping("MustConfirm", "MustConfirm"), New System.Data.Common.DataColumnMapping("Confirmed", "Confirmed"), New System.Data.Common.DataColumnMapping("ConfirmedDate", "ConfirmedDate"), New System.Data.Common.DataColumnMapping("ConfirmedBy", "ConfirmedBy"), New System.Data.Common.DataColumnMapping("TaskType", "TaskType"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("ReminderFlag", "ReminderFlag"), New System.Data.Common.DataColumnMapping("Reminder", "Reminder"), New System.Data.Common.DataColumnMapping("Started", "Started"), New System.Data.Common.DataColumnMapping("DateStarted", "DateStarted"), New System.Data.Common.DataColumnMapping("StartedBy", "StartedBy"), New System.Data.Common.DataColumnMapping("Closed", "Closed"), New System.Data.Common.DataColumnMapping("DateClosed", "DateClosed"), New System.Data.Common.DataColumnMapping("ClosedBy", "ClosedBy"), New System.Data.Common.DataColumnMapping("GlobalTask", "GlobalTask"), New System.Data.Common.DataColumnMapping("ContactID", "ContactID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("Hours", "Hours"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("AssignedBy", "AssignedBy"), New System.Data.Common.DataColumnMapping("DateAssigned", "DateAssigned"), New System.Data.Common.DataColumnMapping("HoursProjected", "HoursProjected"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("Expr3", "Expr3"), New System.Data.Common.DataColumnMapping("Expr4", "Expr4"), New System.Data.Common.DataColumnMapping("FontColor", "FontColor"), New System.Data.Common.DataColumnMapping("BackColor", "BackColor")})})
        '
        'SqlSelectCommand1
        '
        SqlSelectCommand1.Connection = SqlConnection1
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(13, 7)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(118, 14)
        Label1.TabIndex = 25
        Label1.Text = "MY DASHBOARD"
        '
        'SqlSelectCommand2
        '
        SqlSelectCommand2.Connection = SqlConnection1
        '
        'daTaskHours
        '
        Me.daTaskHours.SelectCommand = Me.SqlSelectCommand2
        Me.daTaskHours.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TasksUserTime", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TasksUserTime_ID", "TasksUserTime_ID"), New System.Data.Common.DataColumnMapping("TasksUserTime_TaskID", "TasksUserTime_TaskID"), New System.Data.Common.DataColumnMapping("TasksUserTime_Usernum", "TasksUserTime_Usernum"), New System.Data.Common.DataColumnMapping("TasksUserTime_Date", "TasksUserTime_Date"), New System.Data.Common.DataColumnMapping("TasksUserTime_Hours", "TasksUserTime_Hours"), New System.Data.Common.DataColumnMapping("TasksUserTime_Descr", "TasksUserTime_Descr"), New System.Data.Common.DataColumnMapping("TasksUserTime_DateCreated", "TasksUserTime_DateCreated"), New System.Data.Common.DataColumnMapping("TasksUserTime_DateChanged", "TasksUserTime_DateChanged"), New System.Data.Common.DataColumnMapping("TasksUserTime_ChangedBy", "TasksUserTime_ChangedBy"), New System.Data.Common.DataColumnMapping("Username", "Username")})})
        '
        'ContextMenu2
        '
        ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15})
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "Add Task Hours"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "Edit Task Hours"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "Delete Task Hours"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 4
        Me.MenuItem15.Text = "View Task"
        '
        'ContextMenu3
        '
        ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem22, Me.MenuItem24, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem23, Me.MenuItem21, Me.MenuItem25})
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 0
        Me.MenuItem22.Text = "Email Assigned To User"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 1
        Me.MenuItem24.Text = "-"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = "Create New Task"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 3
        Me.MenuItem17.Text = "Add Task Hours To Selected Task"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 4
        Me.MenuItem18.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 5
        Me.MenuItem19.Text = "View Selected Tasks"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 6
        Me.MenuItem20.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 7
        Me.MenuItem23.Text = "View Profile"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 8
        Me.MenuItem21.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 9
        Me.MenuItem25.Text = "Refresh Tasks"
        '
        'colAssignedByUserNum2
        '
        colAssignedByUserNum2.SortDirection = Xceed.Grid.SortDirection.None
        colAssignedByUserNum2.Title = "AssignedByUserNum"
        colAssignedByUserNum2.Visible = False
        colAssignedByUserNum2.VisibleIndex = 0
        colAssignedByUserNum2.Width = 74
        colAssignedByUserNum2.Initialize("AssignedByUserNum")
        '
        'cellColumnManagerRow1AssignedByUserNum6
        '
        cellColumnManagerRow1AssignedByUserNum6.Initialize("AssignedByUserNum")
        '
        'celldataRowTemplate1AssignedByUserNum6
        '
        celldataRowTemplate1AssignedByUserNum6.Initialize("AssignedByUserNum")
        '
        'colAssignedByUsername2
        '
        colAssignedByUsername2.SortDirection = Xceed.Grid.SortDirection.None
        colAssignedByUsername2.Title = "Assigned By"
        colAssignedByUsername2.VisibleIndex = 1
        colAssignedByUsername2.Width = 165
        colAssignedByUsername2.Initialize("AssignedByUsername")
        '
        'cellColumnManagerRow1AssignedByUsername6
        '
        cellColumnManagerRow1AssignedByUsername6.Initialize("AssignedByUsername")
        '
        'celldataRowTemplate1AssignedByUsername6
        '
        celldataRowTemplate1AssignedByUsername6.Initialize("AssignedByUsername")
        '
        'colProfileName3
        '
        colProfileName3.SortDirection = Xceed.Grid.SortDirection.None
        colProfileName3.Title = "Profile Name"
        colProfileName3.VisibleIndex = 2
        colProfileName3.Initialize("ProfileName")
        '
        'cellColumnManagerRow1ProfileName6
        '
        cellColumnManagerRow1ProfileName6.Initialize("ProfileName")
        '
        'celldataRowTemplate1ProfileName6
        '
        celldataRowTemplate1ProfileName6.Initialize("ProfileName")
        '
        'colProjectName3
        '
        colProjectName3.SortDirection = Xceed.Grid.SortDirection.None
        colProjectName3.Title = "Project Name"
        colProjectName3.VisibleIndex = 3
        colProjectName3.Initialize("ProjectName")
        '
        'cellColumnManagerRow1ProjectName6
        '
        cellColumnManagerRow1ProjectName6.Initialize("ProjectName")
        '
        'celldataRowTemplate1ProjectName6
        '
        celldataRowTemplate1ProjectName6.Initialize("ProjectName")
        '
        'colTaskId2
        '
        colTaskId2.SortDirection = Xceed.Grid.SortDirection.None
        colTaskId2.Title = "TaskId"
        colTaskId2.VisibleIndex = 4
        colTaskId2.Initialize("TaskId")
        '
        'cellColumnManagerRow1TaskId6
        '
        cellColumnManagerRow1TaskId6.Initialize("TaskId")
        '
        'celldataRowTemplate1TaskId6
        '
        celldataRowTemplate1TaskId6.Initialize("TaskId")
        '
        'colDescr2
        '
        colDescr2.SortDirection = Xceed.Grid.SortDirection.None
        colDescr2.Title = "Description"
        colDescr2.VisibleIndex = 5
        colDescr2.Width = 296
        colDescr2.Initialize("Descr")
        '
        'cellColumnManagerRow1Descr6
        '
        cellColumnManagerRow1Descr6.Initialize("Descr")
        '
        'celldataRowTemplate1Descr6
        '
        celldataRowTemplate1Descr6.Initialize("Descr")
        '
        'colUserNum2
        '
        colUserNum2.SortDirection = Xceed.Grid.SortDirection.None
        colUserNum2.Title = "UserNum"
        colUserNum2.Visible = False
        colUserNum2.VisibleIndex = 6
        colUserNum2.Initialize("UserNum")
        '
        'cellColumnManagerRow1UserNum6
        '
        cellColumnManagerRow1UserNum6.Initialize("UserNum")
        '
        'celldataRowTemplate1UserNum6
        '
        celldataRowTemplate1UserNum6.Initialize("UserNum")
        '
        'colPriority2
        '
        colPriority2.SortDirection = Xceed.Grid.SortDirection.None
        colPriority2.Title = "Priority"
        colPriority2.VisibleIndex = 7
        colPriority2.Initialize("Priority")
        '
        'cellColumnManagerRow1Priority6
        '
        cellColumnManagerRow1Priority6.Initialize("Priority")
        '
        'celldataRowTemplate1Priority6
        '
        celldataRowTemplate1Priority6.Initialize("Priority")
        '
        'colMustConfirm2
        '
        colMustConfirm2.SortDirection = Xceed.Grid.SortDirection.None
        colMustConfirm2.Title = "Must Confirm"
        colMustConfirm2.VisibleIndex = 8
        colMustConfirm2.Initialize("MustConfirm")
        '
        'cellColumnManagerRow1MustConfirm6
        '
        cellColumnManagerRow1MustConfirm6.Initialize("MustConfirm")
        '
        'celldataRowTemplate1MustConfirm6
        '
        celldataRowTemplate1MustConfirm6.Initialize("MustConfirm")
        '
        'colConfirmed2
        '
        colConfirmed2.SortDirection = Xceed.Grid.SortDirection.None
        colConfirmed2.Title = "Confirmed"
        colConfirmed2.VisibleIndex = 9
        colConfirmed2.Initialize("Confirmed")
        '
        'cellColumnManagerRow1Confirmed6
        '
        cellColumnManagerRow1Confirmed6.Initialize("Confirmed")
        '
        'celldataRowTemplate1Confirmed6
        '
        celldataRowTemplate1Confirmed6.Initialize("Confirmed")
        '
        'colConfirmedDate2
        '
        colConfirmedDate2.SortDirection = Xceed.Grid.SortDirection.None
        colConfirmedDate2.Title = "ConfirmedDate"
        colConfirmedDate2.Visible = False
        colConfirmedDate2.VisibleIndex = 10
        colConfirmedDate2.Initialize("ConfirmedDate")
        '
        'cellColumnManagerRow1ConfirmedDate6
        '
        cellColumnManagerRow1ConfirmedDate6.Initialize("ConfirmedDate")
        '
        'celldataRowTemplate1ConfirmedDate6
        '
        celldataRowTemplate1ConfirmedDate6.Initialize("ConfirmedDate")
        '
        'colConfirmedBy2
        '
        colConfirmedBy2.SortDirection = Xceed.Grid.SortDirection.None
        colConfirmedBy2.Title = "ConfirmedBy"
        colConfirmedBy2.Visible = False
        colConfirmedBy2.VisibleIndex = 11
        colConfirmedBy2.Initialize("ConfirmedBy")
        '
        'cellColumnManagerRow1ConfirmedBy6
        '
        cellColumnManagerRow1ConfirmedBy6.Initialize("ConfirmedBy")
        '
        'celldataRowTemplate1ConfirmedBy6
        '
        celldataRowTemplate1ConfirmedBy6.Initialize("ConfirmedBy")
        '
        'colTaskType3
        '
        colTaskType3.SortDirection = Xceed.Grid.SortDirection.None
        colTaskType3.Title = "Task Type"
        colTaskType3.VisibleIndex = 12
        colTaskType3.Width = 204
        colTaskType3.Initialize("TaskType")
        '
        'cellColumnManagerRow1TaskType6
        '
        cellColumnManagerRow1TaskType6.Initialize("TaskType")
        '
        'celldataRowTemplate1TaskType6
        '
        celldataRowTemplate1TaskType6.Initialize("TaskType")
        '
        'colDateCreated2
        '
        colDateCreated2.FormatSpecifier = "d"
        colDateCreated2.SortDirection = Xceed.Grid.SortDirection.None
        colDateCreated2.Title = "Date Created"
        colDateCreated2.VisibleIndex = 13
        colDateCreated2.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateCreated6
        '
        cellColumnManagerRow1DateCreated6.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateCreated6
        '
        celldataRowTemplate1DateCreated6.Initialize("DateCreated")
        '
        'colDateChanged2
        '
        colDateChanged2.FormatSpecifier = "d"
        colDateChanged2.SortDirection = Xceed.Grid.SortDirection.None
        colDateChanged2.Title = "Date Changed"
        colDateChanged2.Visible = False
        colDateChanged2.VisibleIndex = 14
        colDateChanged2.Initialize("DateChanged")
        '
        'cellColumnManagerRow1DateChanged6
        '
        cellColumnManagerRow1DateChanged6.Initialize("DateChanged")
        '
        'celldataRowTemplate1DateChanged6
        '
        celldataRowTemplate1DateChanged6.Initialize("DateChanged")
        '
        'colChangedBy2
        '
        colChangedBy2.SortDirection = Xceed.Grid.SortDirection.None
        colChangedBy2.Title = "ChangedBy"
        colChangedBy2.Visible = False
        colChangedBy2.VisibleIndex = 15
        colChangedBy2.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1ChangedBy6
        '
        cellColumnManagerRow1ChangedBy6.Initialize("ChangedBy")
        '
        'celldataRowTemplate1ChangedBy6
        '
        celldataRowTemplate1ChangedBy6.Initialize("ChangedBy")
        '
        'colDateDue2
        '
        colDateDue2.FormatSpecifier = "d"
        colDateDue2.SortDirection = Xceed.Grid.SortDirection.None
        colDateDue2.Title = "Date Due"
        colDateDue2.VisibleIndex = 16
        colDateDue2.Initialize("DateDue")
        '
        'cellColumnManagerRow1DateDue6
        '
        cellColumnManagerRow1DateDue6.Initialize("DateDue")
        '
        'celldataRowTemplate1DateDue6
        '
        celldataRowTemplate1DateDue6.Initialize("DateDue")
        '
        'colReminderFlag2
        '
        colReminderFlag2.SortDirection = Xceed.Grid.SortDirection.None
        colReminderFlag2.Title = "ReminderFlag"
        colReminderFlag2.Visible = False
        colReminderFlag2.VisibleIndex = 17
        colReminderFlag2.Initialize("ReminderFlag")
        '
        'cellColumnManagerRow1ReminderFlag6
        '
        cellColumnManagerRow1ReminderFlag6.Initialize("ReminderFlag")
        '
        'celldataRowTemplate1ReminderFlag6
        '
        celldataRowTemplate1ReminderFlag6.Initialize("ReminderFlag")
        '
        'colReminder2
        '
        colReminder2.FormatSpecifier = "d"
        colReminder2.SortDirection = Xceed.Grid.SortDirection.None
        colReminder2.Title = "Reminder Date"
        colReminder2.VisibleIndex = 18
        colReminder2.Initialize("Reminder")
        '
        'cellColumnManagerRow1Reminder6
        '
        cellColumnManagerRow1Reminder6.Initialize("Reminder")
        '
        'celldataRowTemplate1Reminder6
        '
        celldataRowTemplate1Reminder6.Initialize("Reminder")
        '
        'colStarted2
        '
        colStarted2.SortDirection = Xceed.Grid.SortDirection.None
        colStarted2.Title = "Started"
        colStarted2.Visible = False
        colStarted2.VisibleIndex = 19
        colStarted2.Initialize("Started")
        '
        'cellColumnManagerRow1Started6
        '
        cellColumnManagerRow1Started6.Initialize("Started")
        '
        'celldataRowTemplate1Started6
        '
        celldataRowTemplate1Started6.Initialize("Started")
        '
        'colDateStarted2
        '
        colDateStarted2.SortDirection = Xceed.Grid.SortDirection.None
        colDateStarted2.Title = "DateStarted"
        colDateStarted2.Visible = False
        colDateStarted2.VisibleIndex = 20
        colDateStarted2.Initialize("DateStarted")
        '
        'cellColumnManagerRow1DateStarted6
        '
        cellColumnManagerRow1DateStarted6.Initialize("DateStarted")
        '
        'celldataRowTemplate1DateStarted6
        '
        celldataRowTemplate1DateStarted6.Initialize("DateStarted")
        '
        'colStartedBy2
        '
        colStartedBy2.SortDirection = Xceed.Grid.SortDirection.None
        colStartedBy2.Title = "StartedBy"
        colStartedBy2.Visible = False
        colStartedBy2.VisibleIndex = 21
        colStartedBy2.Initialize("StartedBy")
        '
        'cellColumnManagerRow1StartedBy6
        '
        cellColumnManagerRow1StartedBy6.Initialize("StartedBy")
        '
        'celldataRowTemplate1StartedBy6
        '
        celldataRowTemplate1StartedBy6.Initialize("StartedBy")
        '
        'colClosed2
        '
        colClosed2.SortDirection = Xceed.Grid.SortDirection.None
        colClosed2.Title = "Closed"
        colClosed2.Visible = False
        colClosed2.VisibleIndex = 22
        colClosed2.Initialize("Closed")
        '
        'cellColumnManagerRow1Closed6
        '
        cellColumnManagerRow1Closed6.Initialize("Closed")
        '
        'celldataRowTemplate1Closed6
        '
        celldataRowTemplate1Closed6.Initialize("Closed")
        '
        'colDateClosed2
        '
        colDateClosed2.SortDirection = Xceed.Grid.SortDirection.None
        colDateClosed2.Title = "DateClosed"
        colDateClosed2.Visible = False
        colDateClosed2.VisibleIndex = 23
        colDateClosed2.Initialize("DateClosed")
        '
        'cellColumnManagerRow1DateClosed6
        '
        cellColumnManagerRow1DateClosed6.Initialize("DateClosed")
        '
        'celldataRowTemplate1DateClosed6
        '
        celldataRowTemplate1DateClosed6.Initialize("DateClosed")
        '
        'colClosedBy2
        '
        colClosedBy2.SortDirection = Xceed.Grid.SortDirection.None
        colClosedBy2.Title = "ClosedBy"
        colClosedBy2.Visible = False
        colClosedBy2.VisibleIndex = 24
        colClosedBy2.Initialize("ClosedBy")
        '
        'cellColumnManagerRow1ClosedBy6
        '
        cellColumnManagerRow1ClosedBy6.Initialize("ClosedBy")
        '
        'celldataRowTemplate1ClosedBy6
        '
        celldataRowTemplate1ClosedBy6.Initialize("ClosedBy")
        '
        'colGlobalTask2
        '
        colGlobalTask2.SortDirection = Xceed.Grid.SortDirection.None
        colGlobalTask2.Title = "GlobalTask"
        colGlobalTask2.Visible = False
        colGlobalTask2.VisibleIndex = 25
        colGlobalTask2.Initialize("GlobalTask")
        '
        'cellColumnManagerRow1GlobalTask6
        '
        cellColumnManagerRow1GlobalTask6.Initialize("GlobalTask")
        '
        'celldataRowTemplate1GlobalTask6
        '
        celldataRowTemplate1GlobalTask6.Initialize("GlobalTask")
        '
        'colContactID2
        '
        colContactID2.SortDirection = Xceed.Grid.SortDirection.None
        colContactID2.Title = "ContactID"
        colContactID2.Visible = False
        colContactID2.VisibleIndex = 26
        colContactID2.Initialize("ContactID")
        '
        'cellColumnManagerRow1ContactID6
        '
        cellColumnManagerRow1ContactID6.Initialize("ContactID")
        '
        'celldataRowTemplate1ContactID6
        '
        celldataRowTemplate1ContactID6.Initialize("ContactID")
        '
        'colProfileID2
        '
        colProfileID2.SortDirection = Xceed.Grid.SortDirection.None
        colProfileID2.Title = "ProfileID"
        colProfileID2.Visible = False
        colProfileID2.VisibleIndex = 27
        colProfileID2.Initialize("ProfileID")
        '
        'cellColumnManagerRow1ProfileID6
        '
        cellColumnManagerRow1ProfileID6.Initialize("ProfileID")
        '
        'celldataRowTemplate1ProfileID6
        '
        celldataRowTemplate1ProfileID6.Initialize("ProfileID")
        '
        'colNotes2
        '
        colNotes2.SortDirection = Xceed.Grid.SortDirection.None
        colNotes2.Title = "Notes"
        colNotes2.VisibleIndex = 28
        colNotes2.Width = 400
        colNotes2.Initialize("Notes")
        '
        'cellColumnManagerRow1Notes6
        '
        cellColumnManagerRow1Notes6.Initialize("Notes")
        '
        'celldataRowTemplate1Notes6
        '
        celldataRowTemplate1Notes6.Initialize("Notes")
        '
        'colProjectID2
        '
        colProjectID2.SortDirection = Xceed.Grid.SortDirection.None
        colProjectID2.Title = "ProjectID"
        colProjectID2.Visible = False
        colProjectID2.VisibleIndex = 29
        colProjectID2.Initialize("ProjectID")
        '
        'cellColumnManagerRow1ProjectID6
        '
        cellColumnManagerRow1ProjectID6.Initialize("ProjectID")
        '
        'celldataRowTemplate1ProjectID6
        '
        celldataRowTemplate1ProjectID6.Initialize("ProjectID")
        '
        'colHours2
        '
        colHours2.SortDirection = Xceed.Grid.SortDirection.None
        colHours2.Title = "Hours"
        colHours2.Visible = False
        colHours2.VisibleIndex = 30
        colHours2.Initialize("Hours")
        '
        'cellColumnManagerRow1Hours6
        '
        cellColumnManagerRow1Hours6.Initialize("Hours")
        '
        'celldataRowTemplate1Hours6
        '
        celldataRowTemplate1Hours6.Initialize("Hours")
        '
        'colIsPublic2
        '
        colIsPublic2.SortDirection = Xceed.Grid.SortDirection.None
        colIsPublic2.Title = "IsPublic"
        colIsPublic2.Visible = False
        colIsPublic2.VisibleIndex = 31
        colIsPublic2.Initialize("IsPublic")
        '
        'cellColumnManagerRow1IsPublic6
        '
        cellColumnManagerRow1IsPublic6.Initialize("IsPublic")
        '
        'celldataRowTemplate1IsPublic6
        '
        celldataRowTemplate1IsPublic6.Initialize("IsPublic")
        '
        'colAssignedBy2
        '
        colAssignedBy2.SortDirection = Xceed.Grid.SortDirection.None
        colAssignedBy2.Title = "AssignedBy"
        colAssignedBy2.Visible = False
        colAssignedBy2.VisibleIndex = 32
        colAssignedBy2.Initialize("AssignedBy")
        '
        'cellColumnManagerRow1AssignedBy6
        '
        cellColumnManagerRow1AssignedBy6.Initialize("AssignedBy")
        '
        'celldataRowTemplate1AssignedBy6
        '
        celldataRowTemplate1AssignedBy6.Initialize("AssignedBy")
        '
        'colDateAssigned2
        '
        colDateAssigned2.SortDirection = Xceed.Grid.SortDirection.None
        colDateAssigned2.Title = "DateAssigned"
        colDateAssigned2.Visible = False
        colDateAssigned2.VisibleIndex = 33
        colDateAssigned2.Initialize("DateAssigned")
        '
        'cellColumnManagerRow1DateAssigned6
        '
        cellColumnManagerRow1DateAssigned6.Initialize("DateAssigned")
        '
        'celldataRowTemplate1DateAssigned6
        '
        celldataRowTemplate1DateAssigned6.Initialize("DateAssigned")
        '
        'colHoursProjected2
        '
        colHoursProjected2.SortDirection = Xceed.Grid.SortDirection.None
        colHoursProjected2.Title = "HoursProjected"
        colHoursProjected2.Visible = False
        colHoursProjected2.VisibleIndex = 34
        colHoursProjected2.Initialize("HoursProjected")
        '
        'cellColumnManagerRow1HoursProjected6
        '
        cellColumnManagerRow1HoursProjected6.Initialize("HoursProjected")
        '
        'celldataRowTemplate1HoursProjected6
        '
        celldataRowTemplate1HoursProjected6.Initialize("HoursProjected")
        '
        'colExpr12
        '
        colExpr12.SortDirection = Xceed.Grid.SortDirection.None
        colExpr12.Title = "Expr1"
        colExpr12.Visible = False
        colExpr12.VisibleIndex = 35
        colExpr12.Initialize("Expr1")
        '
        'cellColumnManagerRow1Expr16
        '
        cellColumnManagerRow1Expr16.Initialize("Expr1")
        '
        'celldataRowTemplate1Expr16
        '
        celldataRowTemplate1Expr16.Initialize("Expr1")
        '
        'colExpr22
        '
        colExpr22.SortDirection = Xceed.Grid.SortDirection.None
        colExpr22.Title = "Expr2"
        colExpr22.Visible = False
        colExpr22.VisibleIndex = 36
        colExpr22.Initialize("Expr2")
        '
        'cellColumnManagerRow1Expr26
        '
        cellColumnManagerRow1Expr26.Initialize("Expr2")
        '
        'celldataRowTemplate1Expr26
        '
        celldataRowTemplate1Expr26.Initialize("Expr2")
        '
        'colExpr32
        '
        colExpr32.SortDirection = Xceed.Grid.SortDirection.None
        colExpr32.Title = "Expr3"
        colExpr32.Visible = False
        colExpr32.VisibleIndex = 37
        colExpr32.Initialize("Expr3")
        '
        'cellColumnManagerRow1Expr36
        '
        cellColumnManagerRow1Expr36.Initialize("Expr3")
        '
        'celldataRowTemplate1Expr36
        '
        celldataRowTemplate1Expr36.Initialize("Expr3")
        '
        'colExpr42
        '
        colExpr42.SortDirection = Xceed.Grid.SortDirection.None
        colExpr42.Title = "Expr4"
        colExpr42.Visible = False
        colExpr42.VisibleIndex = 38
        colExpr42.Initialize("Expr4")
        '
        'cellColumnManagerRow1Expr46
        '
        cellColumnManagerRow1Expr46.Initialize("Expr4")
        '
        'celldataRowTemplate1Expr46
        '
        celldataRowTemplate1Expr46.Initialize("Expr4")
        '
        'colFontColor2
        '
        colFontColor2.SortDirection = Xceed.Grid.SortDirection.None
        colFontColor2.Title = "FontColor"
        colFontColor2.Visible = False
        colFontColor2.VisibleIndex = 39
        colFontColor2.Initialize("FontColor")
        '
        'cellColumnManagerRow1FontColor6
        '
        cellColumnManagerRow1FontColor6.Initialize("FontColor")
        '
        'celldataRowTemplate1FontColor6
        '
        celldataRowTemplate1FontColor6.Initialize("FontColor")
        '
        'colBackColor2
        '
        colBackColor2.SortDirection = Xceed.Grid.SortDirection.None
        colBackColor2.Title = "BackColor"
        colBackColor2.Visible = False
        colBackColor2.VisibleIndex = 40
        colBackColor2.Initialize("BackColor")
        '
        'cellColumnManagerRow1BackColor6
        '
        cellColumnManagerRow1BackColor6.Initialize("BackColor")
        '
        'celldataRowTemplate1BackColor6
        '
        celldataRowTemplate1BackColor6.Initialize("BackColor")
        '
        'colCustStatus2
        '
        colCustStatus2.SortDirection = Xceed.Grid.SortDirection.None
        colCustStatus2.Title = "CustStatus"
        colCustStatus2.Visible = False
        colCustStatus2.VisibleIndex = 41
        colCustStatus2.Initialize("CustStatus")
        '
        'cellColumnManagerRow1CustStatus6
        '
        cellColumnManagerRow1CustStatus6.Initialize("CustStatus")
        '
        'celldataRowTemplate1CustStatus6
        '
        celldataRowTemplate1CustStatus6.Initialize("CustStatus")
        '
        'colAssignedToUsername2
        '
        colAssignedToUsername2.SortDirection = Xceed.Grid.SortDirection.None
        colAssignedToUsername2.Title = "Assigned To"
        colAssignedToUsername2.VisibleIndex = 42
        colAssignedToUsername2.Width = 186
        colAssignedToUsername2.Initialize("AssignedToUsername")
        '
        'cellColumnManagerRow1AssignedToUsername6
        '
        cellColumnManagerRow1AssignedToUsername6.Initialize("AssignedToUsername")
        '
        'celldataRowTemplate1AssignedToUsername6
        '
        celldataRowTemplate1AssignedToUsername6.Initialize("AssignedToUsername")
        '
        'colContactProfileName3
        '
        colContactProfileName3.SortDirection = Xceed.Grid.SortDirection.None
        colContactProfileName3.Title = "Organization Contact"
        colContactProfileName3.VisibleIndex = 43
        colContactProfileName3.Width = 207
        colContactProfileName3.Initialize("ContactProfileName")
        '
        'cellColumnManagerRow1ContactProfileName4
        '
        cellColumnManagerRow1ContactProfileName4.Initialize("ContactProfileName")
        '
        'celldataRowTemplate1ContactProfileName4
        '
        celldataRowTemplate1ContactProfileName4.Initialize("ContactProfileName")
        '
        'colTasksUserTime_ID1
        '
        colTasksUserTime_ID1.Title = "TasksUserTime_ID"
        colTasksUserTime_ID1.VisibleIndex = 0
        colTasksUserTime_ID1.Initialize("TasksUserTime_ID")
        '
        'cellColumnManagerRow2TasksUserTime_ID3
        '
        cellColumnManagerRow2TasksUserTime_ID3.Initialize("TasksUserTime_ID")
        '
        'celldataRowTemplate2TasksUserTime_ID3
        '
        celldataRowTemplate2TasksUserTime_ID3.Initialize("TasksUserTime_ID")
        '
        'colTasksUserTime_TaskID1
        '
        colTasksUserTime_TaskID1.Title = "TasksUserTime_TaskID"
        colTasksUserTime_TaskID1.VisibleIndex = 1
        colTasksUserTime_TaskID1.Initialize("TasksUserTime_TaskID")
        '
        'cellColumnManagerRow2TasksUserTime_TaskID3
        '
        cellColumnManagerRow2TasksUserTime_TaskID3.Initialize("TasksUserTime_TaskID")
        '
        'celldataRowTemplate2TasksUserTime_TaskID3
        '
        celldataRowTemplate2TasksUserTime_TaskID3.Initialize("TasksUserTime_TaskID")
        '
        'colTasksUserTime_Usernum1
        '
        colTasksUserTime_Usernum1.Title = "TasksUserTime_Usernum"
        colTasksUserTime_Usernum1.VisibleIndex = 2
        colTasksUserTime_Usernum1.Initialize("TasksUserTime_Usernum")
        '
        'cellColumnManagerRow2TasksUserTime_Usernum3
        '
        cellColumnManagerRow2TasksUserTime_Usernum3.Initialize("TasksUserTime_Usernum")
        '
        'celldataRowTemplate2TasksUserTime_Usernum3
        '
        celldataRowTemplate2TasksUserTime_Usernum3.Initialize("TasksUserTime_Usernum")
        '
        'colTasksUserTime_Date1
        '
        colTasksUserTime_Date1.Title = "TasksUserTime_Date"
        colTasksUserTime_Date1.VisibleIndex = 3
        colTasksUserTime_Date1.Initialize("TasksUserTime_Date")
        '
        'cellColumnManagerRow2TasksUserTime_Date3
        '
        cellColumnManagerRow2TasksUserTime_Date3.Initialize("TasksUserTime_Date")
        '
        'celldataRowTemplate2TasksUserTime_Date3
        '
        celldataRowTemplate2TasksUserTime_Date3.Initialize("TasksUserTime_Date")
        '
        'colTasksUserTime_Hours1
        '
        colTasksUserTime_Hours1.Title = "TasksUserTime_Hours"
        colTasksUserTime_Hours1.VisibleIndex = 4
        colTasksUserTime_Hours1.Initialize("TasksUserTime_Hours")
        '
        'cellColumnManagerRow2TasksUserTime_Hours3
        '
        cellColumnManagerRow2TasksUserTime_Hours3.Initialize("TasksUserTime_Hours")
        '
        'celldataRowTemplate2TasksUserTime_Hours3
        '
        celldataRowTemplate2TasksUserTime_Hours3.Initialize("TasksUserTime_Hours")
        '
        'colTasksUserTime_Descr1
        '
        colTasksUserTime_Descr1.Title = "TasksUserTime_Descr"
        colTasksUserTime_Descr1.VisibleIndex = 5
        colTasksUserTime_Descr1.Initialize("TasksUserTime_Descr")
        '
        'cellColumnManagerRow2TasksUserTime_Descr3
        '
        cellColumnManagerRow2TasksUserTime_Descr3.Initialize("TasksUserTime_Descr")
        '
        'celldataRowTemplate2TasksUserTime_Descr3
        '
        celldataRowTemplate2TasksUserTime_Descr3.Initialize("TasksUserTime_Descr")
        '
        'colTasksUserTime_DateCreated1
        '
        colTasksUserTime_DateCreated1.Title = "TasksUserTime_DateCreated"
        colTasksUserTime_DateCreated1.VisibleIndex = 6
        colTasksUserTime_DateCreated1.Initialize("TasksUserTime_DateCreated")
        '
        'cellColumnManagerRow2TasksUserTime_DateCreated3
        '
        cellColumnManagerRow2TasksUserTime_DateCreated3.Initialize("TasksUserTime_DateCreated")
        '
        'celldataRowTemplate2TasksUserTime_DateCreated3
        '
        celldataRowTemplate2TasksUserTime_DateCreated3.Initialize("TasksUserTime_DateCreated")
        '
        'colTasksUserTime_DateChanged1
        '
        colTasksUserTime_DateChanged1.Title = "TasksUserTime_DateChanged"
        colTasksUserTime_DateChanged1.VisibleIndex = 7
        colTasksUserTime_DateChanged1.Initialize("TasksUserTime_DateChanged")
        '
        'cellColumnManagerRow2TasksUserTime_DateChanged3
        '
        cellColumnManagerRow2TasksUserTime_DateChanged3.Initialize("TasksUserTime_DateChanged")
        '
        'celldataRowTemplate2TasksUserTime_DateChanged3
        '
        celldataRowTemplate2TasksUserTime_DateChanged3.Initialize("TasksUserTime_DateChanged")
        '
        'colTasksUserTime_ChangedBy1
        '
        colTasksUserTime_ChangedBy1.Title = "TasksUserTime_ChangedBy"
        colTasksUserTime_ChangedBy1.VisibleIndex = 8
        colTasksUserTime_ChangedBy1.Initialize("TasksUserTime_ChangedBy")
        '
        'cellColumnManagerRow2TasksUserTime_ChangedBy3
        '
        cellColumnManagerRow2TasksUserTime_ChangedBy3.Initialize("TasksUserTime_ChangedBy")
        '
        'celldataRowTemplate2TasksUserTime_ChangedBy3
        '
        celldataRowTemplate2TasksUserTime_ChangedBy3.Initialize("TasksUserTime_ChangedBy")
        '
        'colUsername1
        '
        colUsername1.Title = "Username"
        colUsername1.VisibleIndex = 9
        colUsername1.Initialize("Username")
        '
        'cellColumnManagerRow2Username3
        '
        cellColumnManagerRow2Username3.Initialize("Username")
        '
        'celldataRowTemplate2Username3
        '
        celldataRowTemplate2Username3.Initialize("Username")
        '
        'colTaskTitle1
        '
        colTaskTitle1.Title = "TaskTitle"
        colTaskTitle1.VisibleIndex = 10
        colTaskTitle1.Initialize("TaskTitle")
        '
        'cellColumnManagerRow2TaskTitle3
        '
        cellColumnManagerRow2TaskTitle3.Initialize("TaskTitle")
        '
        'celldataRowTemplate2TaskTitle3
        '
        celldataRowTemplate2TaskTitle3.Initialize("TaskTitle")
        '
        'colProjectName4
        '
        colProjectName4.Title = "ProjectName"
        colProjectName4.VisibleIndex = 11
        colProjectName4.Initialize("ProjectName")
        '
        'cellColumnManagerRow2ProjectName3
        '
        cellColumnManagerRow2ProjectName3.Initialize("ProjectName")
        '
        'celldataRowTemplate2ProjectName3
        '
        celldataRowTemplate2ProjectName3.Initialize("ProjectName")
        '
        'colContactProfileName4
        '
        colContactProfileName4.Title = "ContactProfileName"
        colContactProfileName4.VisibleIndex = 12
        colContactProfileName4.Initialize("ContactProfileName")
        '
        'cellColumnManagerRow2ContactProfileName2
        '
        cellColumnManagerRow2ContactProfileName2.Initialize("ContactProfileName")
        '
        'celldataRowTemplate2ContactProfileName2
        '
        celldataRowTemplate2ContactProfileName2.Initialize("ContactProfileName")
        '
        'colProfileName4
        '
        colProfileName4.Title = "ProfileName"
        colProfileName4.VisibleIndex = 13
        colProfileName4.Initialize("ProfileName")
        '
        'cellColumnManagerRow2ProfileName1
        '
        cellColumnManagerRow2ProfileName1.Initialize("ProfileName")
        '
        'celldataRowTemplate2ProfileName1
        '
        celldataRowTemplate2ProfileName1.Initialize("ProfileName")
        '
        'colTaskType4
        '
        colTaskType4.Title = "TaskType"
        colTaskType4.VisibleIndex = 14
        colTaskType4.Initialize("TaskType")
        '
        'cellColumnManagerRow2TaskType1
        '
        cellColumnManagerRow2TaskType1.Initialize("TaskType")
        '
        'celldataRowTemplate2TaskType1
        '
        celldataRowTemplate2TaskType1.Initialize("TaskType")
        '
        'colAssignedByUserNum3
        '
        colAssignedByUserNum3.Title = "AssignedByUserNum"
        colAssignedByUserNum3.VisibleIndex = 0
        colAssignedByUserNum3.Initialize("AssignedByUserNum")
        '
        'cellColumnManagerRow3AssignedByUserNum3
        '
        cellColumnManagerRow3AssignedByUserNum3.Initialize("AssignedByUserNum")
        '
        'cellDataRow1AssignedByUserNum3
        '
        cellDataRow1AssignedByUserNum3.Initialize("AssignedByUserNum")
        '
        'colAssignedByUsername3
        '
        colAssignedByUsername3.Title = "AssignedByUsername"
        colAssignedByUsername3.VisibleIndex = 1
        colAssignedByUsername3.Initialize("AssignedByUsername")
        '
        'cellColumnManagerRow3AssignedByUsername3
        '
        cellColumnManagerRow3AssignedByUsername3.Initialize("AssignedByUsername")
        '
        'cellDataRow1AssignedByUsername3
        '
        cellDataRow1AssignedByUsername3.Initialize("AssignedByUsername")
        '
        'colProfileName5
        '
        colProfileName5.Title = "ProfileName"
        colProfileName5.VisibleIndex = 2
        colProfileName5.Initialize("ProfileName")
        '
        'cellColumnManagerRow3ProfileName3
        '
        cellColumnManagerRow3ProfileName3.Initialize("ProfileName")
        '
        'cellDataRow1ProfileName3
        '
        cellDataRow1ProfileName3.Initialize("ProfileName")
        '
        'colProjectName5
        '
        colProjectName5.Title = "ProjectName"
        colProjectName5.VisibleIndex = 3
        colProjectName5.Initialize("ProjectName")
        '
        'cellColumnManagerRow3ProjectName3
        '
        cellColumnManagerRow3ProjectName3.Initialize("ProjectName")
        '
        'cellDataRow1ProjectName3
        '
        cellDataRow1ProjectName3.Initialize("ProjectName")
        '
        'colTaskId3
        '
        colTaskId3.Title = "TaskId"
        colTaskId3.VisibleIndex = 4
        colTaskId3.Initialize("TaskId")
        '
        'cellColumnManagerRow3TaskId3
        '
        cellColumnManagerRow3TaskId3.Initialize("TaskId")
        '
        'cellDataRow1TaskId3
        '
        cellDataRow1TaskId3.Initialize("TaskId")
        '
        'colDescr3
        '
        colDescr3.Title = "Descr"
        colDescr3.VisibleIndex = 5
        colDescr3.Initialize("Descr")
        '
        'cellColumnManagerRow3Descr3
        '
        cellColumnManagerRow3Descr3.Initialize("Descr")
        '
        'cellDataRow1Descr3
        '
        cellDataRow1Descr3.Initialize("Descr")
        '
        'colUserNum3
        '
        colUserNum3.Title = "UserNum"
        colUserNum3.VisibleIndex = 6
        colUserNum3.Initialize("UserNum")
        '
        'cellColumnManagerRow3UserNum3
        '
        cellColumnManagerRow3UserNum3.Initialize("UserNum")
        '
        'cellDataRow1UserNum3
        '
        cellDataRow1UserNum3.Initialize("UserNum")
        '
        'colPriority3
        '
        colPriority3.Title = "Priority"
        colPriority3.VisibleIndex = 7
        colPriority3.Initialize("Priority")
        '
        'cellColumnManagerRow3Priority3
        '
        cellColumnManagerRow3Priority3.Initialize("Priority")
        '
        'cellDataRow1Priority3
        '
        cellDataRow1Priority3.Initialize("Priority")
        '
        'colMustConfirm3
        '
        colMustConfirm3.Title = "MustConfirm"
        colMustConfirm3.VisibleIndex = 8
        colMustConfirm3.Initialize("MustConfirm")
        '
        'cellColumnManagerRow3MustConfirm3
        '
        cellColumnManagerRow3MustConfirm3.Initialize("MustConfirm")
        '
        'cellDataRow1MustConfirm3
        '
        cellDataRow1MustConfirm3.Initialize("MustConfirm")
        '
        'colConfirmed3
        '
        colConfirmed3.Title = "Confirmed"
        colConfirmed3.VisibleIndex = 9
        colConfirmed3.Initialize("Confirmed")
        '
        'cellColumnManagerRow3Confirmed3
        '
        cellColumnManagerRow3Confirmed3.Initialize("Confirmed")
        '
        'cellDataRow1Confirmed3
        '
        cellDataRow1Confirmed3.Initialize("Confirmed")
        '
        'colConfirmedDate3
        '
        colConfirmedDate3.Title = "ConfirmedDate"
        colConfirmedDate3.VisibleIndex = 10
        colConfirmedDate3.Initialize("ConfirmedDate")
        '
        'cellColumnManagerRow3ConfirmedDate3
        '
        cellColumnManagerRow3ConfirmedDate3.Initialize("ConfirmedDate")
        '
        'cellDataRow1ConfirmedDate3
        '
        cellDataRow1ConfirmedDate3.Initialize("ConfirmedDate")
        '
        'colConfirmedBy3
        '
        colConfirmedBy3.Title = "ConfirmedBy"
        colConfirmedBy3.VisibleIndex = 11
        colConfirmedBy3.Initialize("ConfirmedBy")
        '
        'cellColumnManagerRow3ConfirmedBy3
        '
        cellColumnManagerRow3ConfirmedBy3.Initialize("ConfirmedBy")
        '
        'cellDataRow1ConfirmedBy3
        '
        cellDataRow1ConfirmedBy3.Initialize("ConfirmedBy")
        '
        'colTaskType5
        '
        colTaskType5.Title = "TaskType"
        colTaskType5.VisibleIndex = 12
        colTaskType5.Initialize("TaskType")
        '
        'cellColumnManagerRow3TaskType3
        '
        cellColumnManagerRow3TaskType3.Initialize("TaskType")
        '
        'cellDataRow1TaskType3
        '
        cellDataRow1TaskType3.Initialize("TaskType")
        '
        'colDateCreated3
        '
        colDateCreated3.Title = "DateCreated"
        colDateCreated3.VisibleIndex = 13
        colDateCreated3.Initialize("DateCreated")
        '
        'cellColumnManagerRow3DateCreated3
        '
        cellColumnManagerRow3DateCreated3.Initialize("DateCreated")
        '
        'cellDataRow1DateCreated3
        '
        cellDataRow1DateCreated3.Initialize("DateCreated")
        '
        'colDateChanged3
        '
        colDateChanged3.Title = "DateChanged"
        colDateChanged3.VisibleIndex = 14
        colDateChanged3.Initialize("DateChanged")
        '
        'cellColumnManagerRow3DateChanged3
        '
        cellColumnManagerRow3DateChanged3.Initialize("DateChanged")
        '
        'cellDataRow1DateChanged3
        '
        cellDataRow1DateChanged3.Initialize("DateChanged")
        '
        'colChangedBy3
        '
        colChangedBy3.Title = "ChangedBy"
        colChangedBy3.VisibleIndex = 15
        colChangedBy3.Initialize("ChangedBy")
        '
        'cellColumnManagerRow3ChangedBy3
        '
        cellColumnManagerRow3ChangedBy3.Initialize("ChangedBy")
        '
        'cellDataRow1ChangedBy3
        '
        cellDataRow1ChangedBy3.Initialize("ChangedBy")
        '
        'colDateDue3
        '
        colDateDue3.Title = "DateDue"
        colDateDue3.VisibleIndex = 16
        colDateDue3.Initialize("DateDue")
        '
        'cellColumnManagerRow3DateDue3
        '
        cellColumnManagerRow3DateDue3.Initialize("DateDue")
        '
        'cellDataRow1DateDue3
        '
        cellDataRow1DateDue3.Initialize("DateDue")
        '
        'colReminderFlag3
        '
        colReminderFlag3.Title = "ReminderFlag"
        colReminderFlag3.VisibleIndex = 17
        colReminderFlag3.Initialize("ReminderFlag")
        '
        'cellColumnManagerRow3ReminderFlag3
        '
        cellColumnManagerRow3ReminderFlag3.Initialize("ReminderFlag")
        '
        'cellDataRow1ReminderFlag3
        '
        cellDataRow1ReminderFlag3.Initialize("ReminderFlag")
        '
        'colReminder3
        '
        colReminder3.Title = "Reminder"
        colReminder3.VisibleIndex = 18
        colReminder3.Initialize("Reminder")
        '
        'cellColumnManagerRow3Reminder3
        '
        cellColumnManagerRow3Reminder3.Initialize("Reminder")
        '
        'cellDataRow1Reminder3
        '
        cellDataRow1Reminder3.Initialize("Reminder")
        '
        'colStarted3
        '
        colStarted3.Title = "Started"
        colStarted3.VisibleIndex = 19
        colStarted3.Initialize("Started")
        '
        'cellColumnManagerRow3Started3
        '
        cellColumnManagerRow3Started3.Initialize("Started")
        '
        'cellDataRow1Started3
        '
        cellDataRow1Started3.Initialize("Started")
        '
        'colDateStarted3
        '
        colDateStarted3.Title = "DateStarted"
        colDateStarted3.VisibleIndex = 20
        colDateStarted3.Initialize("DateStarted")
        '
        'cellColumnManagerRow3DateStarted3
        '
        cellColumnManagerRow3DateStarted3.Initialize("DateStarted")
        '
        'cellDataRow1DateStarted3
        '
        cellDataRow1DateStarted3.Initialize("DateStarted")
        '
        'colStartedBy3
        '
        colStartedBy3.Title = "StartedBy"
        colStartedBy3.VisibleIndex = 21
        colStartedBy3.Initialize("StartedBy")
        '
        'cellColumnManagerRow3StartedBy3
        '
        cellColumnManagerRow3StartedBy3.Initialize("StartedBy")
        '
        'cellDataRow1StartedBy3
        '
        cellDataRow1StartedBy3.Initialize("StartedBy")
        '
        'colClosed3
        '
        colClosed3.Title = "Closed"
        colClosed3.VisibleIndex = 22
        colClosed3.Initialize("Closed")
        '
        'cellColumnManagerRow3Closed3
        '
        cellColumnManagerRow3Closed3.Initialize("Closed")
        '
        'cellDataRow1Closed3
        '
        cellDataRow1Closed3.Initialize("Closed")
        '
        'colDateClosed3
        '
        colDateClosed3.Title = "DateClosed"
        colDateClosed3.VisibleIndex = 23
        colDateClosed3.Initialize("DateClosed")
        '
        'cellColumnManagerRow3DateClosed3
        '
        cellColumnManagerRow3DateClosed3.Initialize("DateClosed")
        '
        'cellDataRow1DateClosed3
        '
        cellDataRow1DateClosed3.Initialize("DateClosed")
        '
        'colClosedBy3
        '
        colClosedBy3.Title = "ClosedBy"
        colClosedBy3.VisibleIndex = 24
        colClosedBy3.Initialize("ClosedBy")
        '
        'cellColumnManagerRow3ClosedBy3
        '
        cellColumnManagerRow3ClosedBy3.Initialize("ClosedBy")
        '
        'cellDataRow1ClosedBy3
        '
        cellDataRow1ClosedBy3.Initialize("ClosedBy")
        '
        'colGlobalTask3
        '
        colGlobalTask3.Title = "GlobalTask"
        colGlobalTask3.VisibleIndex = 25
        colGlobalTask3.Initialize("GlobalTask")
        '
        'cellColumnManagerRow3GlobalTask3
        '
        cellColumnManagerRow3GlobalTask3.Initialize("GlobalTask")
        '
        'cellDataRow1GlobalTask3
        '
        cellDataRow1GlobalTask3.Initialize("GlobalTask")
        '
        'colContactID3
        '
        colContactID3.Title = "ContactID"
        colContactID3.VisibleIndex = 26
        colContactID3.Initialize("ContactID")
        '
        'cellColumnManagerRow3ContactID3
        '
        cellColumnManagerRow3ContactID3.Initialize("ContactID")
        '
        'cellDataRow1ContactID3
        '
        cellDataRow1ContactID3.Initialize("ContactID")
        '
        'colProfileID3
        '
        colProfileID3.Title = "ProfileID"
        colProfileID3.VisibleIndex = 27
        colProfileID3.Initialize("ProfileID")
        '
        'cellColumnManagerRow3ProfileID3
        '
        cellColumnManagerRow3ProfileID3.Initialize("ProfileID")
        '
        'cellDataRow1ProfileID3
        '
        cellDataRow1ProfileID3.Initialize("ProfileID")
        '
        'colNotes3
        '
        colNotes3.Title = "Notes"
        colNotes3.VisibleIndex = 28
        colNotes3.Initialize("Notes")
        '
        'cellColumnManagerRow3Notes3
        '
        cellColumnManagerRow3Notes3.Initialize("Notes")
        '
        'cellDataRow1Notes3
        '
        cellDataRow1Notes3.Initialize("Notes")
        '
        'colProjectID3
        '
        colProjectID3.Title = "ProjectID"
        colProjectID3.VisibleIndex = 29
        colProjectID3.Initialize("ProjectID")
        '
        'cellColumnManagerRow3ProjectID3
        '
        cellColumnManagerRow3ProjectID3.Initialize("ProjectID")
        '
        'cellDataRow1ProjectID3
        '
        cellDataRow1ProjectID3.Initialize("ProjectID")
        '
        'colHours3
        '
        colHours3.Title = "Hours"
        colHours3.VisibleIndex = 30
        colHours3.Initialize("Hours")
        '
        'cellColumnManagerRow3Hours3
        '
        cellColumnManagerRow3Hours3.Initialize("Hours")
        '
        'cellDataRow1Hours3
        '
        cellDataRow1Hours3.Initialize("Hours")
        '
        'colIsPublic3
        '
        colIsPublic3.Title = "IsPublic"
        colIsPublic3.VisibleIndex = 31
        colIsPublic3.Initialize("IsPublic")
        '
        'cellColumnManagerRow3IsPublic3
        '
        cellColumnManagerRow3IsPublic3.Initialize("IsPublic")
        '
        'cellDataRow1IsPublic3
        '
        cellDataRow1IsPublic3.Initialize("IsPublic")
        '
        'colAssignedBy3
        '
        colAssignedBy3.Title = "AssignedBy"
        colAssignedBy3.VisibleIndex = 32
        colAssignedBy3.Initialize("AssignedBy")
        '
        'cellColumnManagerRow3AssignedBy3
        '
        cellColumnManagerRow3AssignedBy3.Initialize("AssignedBy")
        '
        'cellDataRow1AssignedBy3
        '
        cellDataRow1AssignedBy3.Initialize("AssignedBy")
        '
        'colDateAssigned3
        '
        colDateAssigned3.Title = "DateAssigned"
        colDateAssigned3.VisibleIndex = 33
        colDateAssigned3.Initialize("DateAssigned")
        '
        'cellColumnManagerRow3DateAssigned3
        '
        cellColumnManagerRow3DateAssigned3.Initialize("DateAssigned")
        '
        'cellDataRow1DateAssigned3
        '
        cellDataRow1DateAssigned3.Initialize("DateAssigned")
        '
        'colHoursProjected3
        '
        colHoursProjected3.Title = "HoursProjected"
        colHoursProjected3.VisibleIndex = 34
        colHoursProjected3.Initialize("HoursProjected")
        '
        'cellColumnManagerRow3HoursProjected3
        '
        cellColumnManagerRow3HoursProjected3.Initialize("HoursProjected")
        '
        'cellDataRow1HoursProjected3
        '
        cellDataRow1HoursProjected3.Initialize("HoursProjected")
        '
        'colExpr13
        '
        colExpr13.Title = "Expr1"
        colExpr13.VisibleIndex = 35
        colExpr13.Initialize("Expr1")
        '
        'cellColumnManagerRow3Expr13
        '
        cellColumnManagerRow3Expr13.Initialize("Expr1")
        '
        'cellDataRow1Expr13
        '
        cellDataRow1Expr13.Initialize("Expr1")
        '
        'colExpr23
        '
        colExpr23.Title = "Expr2"
        colExpr23.VisibleIndex = 36
        colExpr23.Initialize("Expr2")
        '
        'cellColumnManagerRow3Expr23
        '
        cellColumnManagerRow3Expr23.Initialize("Expr2")
        '
        'cellDataRow1Expr23
        '
        cellDataRow1Expr23.Initialize("Expr2")
        '
        'colExpr33
        '
        colExpr33.Title = "Expr3"
        colExpr33.VisibleIndex = 37
        colExpr33.Initialize("Expr3")
        '
        'cellColumnManagerRow3Expr33
        '
        cellColumnManagerRow3Expr33.Initialize("Expr3")
        '
        'cellDataRow1Expr33
        '
        cellDataRow1Expr33.Initialize("Expr3")
        '
        'colExpr43
        '
        colExpr43.Title = "Expr4"
        colExpr43.VisibleIndex = 38
        colExpr43.Initialize("Expr4")
        '
        'cellColumnManagerRow3Expr43
        '
        cellColumnManagerRow3Expr43.Initialize("Expr4")
        '
        'cellDataRow1Expr43
        '
        cellDataRow1Expr43.Initialize("Expr4")
        '
        'colFontColor3
        '
        colFontColor3.Title = "FontColor"
        colFontColor3.VisibleIndex = 39
        colFontColor3.Initialize("FontColor")
        '
        'cellColumnManagerRow3FontColor3
        '
        cellColumnManagerRow3FontColor3.Initialize("FontColor")
        '
        'cellDataRow1FontColor3
        '
        cellDataRow1FontColor3.Initialize("FontColor")
        '
        'colBackColor3
        '
        colBackColor3.Title = "BackColor"
        colBackColor3.VisibleIndex = 40
        colBackColor3.Initialize("BackColor")
        '
        'cellColumnManagerRow3BackColor3
        '
        cellColumnManagerRow3BackColor3.Initialize("BackColor")
        '
        'cellDataRow1BackColor3
        '
        cellDataRow1BackColor3.Initialize("BackColor")
        '
        'colCustStatus3
        '
        colCustStatus3.Title = "CustStatus"
        colCustStatus3.VisibleIndex = 41
        colCustStatus3.Initialize("CustStatus")
        '
        'cellColumnManagerRow3CustStatus3
        '
        cellColumnManagerRow3CustStatus3.Initialize("CustStatus")
        '
        'cellDataRow1CustStatus3
        '
        cellDataRow1CustStatus3.Initialize("CustStatus")
        '
        'colAssignedToUsername3
        '
        colAssignedToUsername3.Title = "AssignedToUsername"
        colAssignedToUsername3.VisibleIndex = 42
        colAssignedToUsername3.Initialize("AssignedToUsername")
        '
        'cellColumnManagerRow3AssignedToUsername4
        '
        cellColumnManagerRow3AssignedToUsername4.Initialize("AssignedToUsername")
        '
        'cellDataRow1AssignedToUsername4
        '
        cellDataRow1AssignedToUsername4.Initialize("AssignedToUsername")
        '
        'colContactProfileName5
        '
        colContactProfileName5.Title = "ContactProfileName"
        colContactProfileName5.VisibleIndex = 43
        colContactProfileName5.Initialize("ContactProfileName")
        '
        'cellColumnManagerRow3ContactProfileName4
        '
        cellColumnManagerRow3ContactProfileName4.Initialize("ContactProfileName")
        '
        'cellDataRow1ContactProfileName4
        '
        cellDataRow1ContactProfileName4.Initialize("ContactProfileName")
        '
        'frmStartUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 522)
        Me.Controls.Add(lnkMangageDashboardReports)
        Me.Controls.Add(Label1)
        Me.Controls.Add(TabControl1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmStartUp"
        Me.Text = "My Dashboard"
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabControl2.ResumeLayout(False)
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        CType(dgTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTaskStartUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        CType(dgTaskHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTaskHours1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage7.ResumeLayout(False)
        CType(dgAssociatedTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTaskStartUp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage8.ResumeLayout(False)
        TabPage8.PerformLayout()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        TabPage2.ResumeLayout(False)
        TabControl3.ResumeLayout(False)
        TabPage5.ResumeLayout(False)
        TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
