Partial Class frmStartUp
    Inherits WC_WindowsForm

    Private Sub InitializeComponentPart3()
        '
        'dgTasks
        '
        Me.dgTasks.Columns.Add(Me.colExpr12)
        Me.dgTasks.Columns.Add(Me.colExpr22)
        Me.dgTasks.Columns.Add(Me.colExpr32)
        Me.dgTasks.Columns.Add(Me.colExpr42)
        Me.dgTasks.Columns.Add(Me.colFontColor2)
        Me.dgTasks.Columns.Add(Me.colBackColor2)
        Me.dgTasks.Columns.Add(Me.colCustStatus2)
        Me.dgTasks.Columns.Add(Me.colAssignedToUsername2)
        Me.dgTasks.Columns.Add(Me.colContactProfileName3)
        Me.dgTasks.DataMember = "Tasks"
        Me.dgTasks.DataRowTemplate = Me.dataRowTemplate1
        Me.dgTasks.DataSource = Me.DsTaskStartUp1
        Me.dgTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTasks.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgTasks.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgTasks.Location = New System.Drawing.Point(3, 46)
        Me.dgTasks.Name = "dgTasks"
        Me.dgTasks.ReadOnly = True
        Me.dgTasks.Size = New System.Drawing.Size(695, 361)
        Me.dgTasks.TabIndex = 23
        '
        'colAssignedByUserNum
        '
        Me.colAssignedByUserNum.Title = "AssignedByUserNum"
        Me.colAssignedByUserNum.VisibleIndex = 0
        Me.colAssignedByUserNum.Width = 202
        '
        'colAssignedByUsername
        '
        Me.colAssignedByUsername.Title = "Assigned By"
        Me.colAssignedByUsername.VisibleIndex = 1
        Me.colAssignedByUsername.Width = 175
        '
        'colProfileName
        '
        Me.colProfileName.Title = "Profile Name"
        Me.colProfileName.VisibleIndex = 2
        Me.colProfileName.Width = 370
        '
        'colProjectName
        '
        Me.colProjectName.Title = "Project Name"
        Me.colProjectName.VisibleIndex = 3
        Me.colProjectName.Width = 243
        '
        'colTaskId
        '
        Me.colTaskId.Title = "TaskId"
        Me.colTaskId.VisibleIndex = 4
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 5
        Me.colDescr.Width = 357
        '
        'colUserNum
        '
        Me.colUserNum.Title = "UserNum"
        Me.colUserNum.VisibleIndex = 6
        Me.colUserNum.Width = 113
        '
        'colPriority
        '
        Me.colPriority.Title = "Priority"
        Me.colPriority.VisibleIndex = 7
        '
        'colMustConfirm
        '
        Me.colMustConfirm.Title = "Must Confirm"
        Me.colMustConfirm.VisibleIndex = 8
        '
        'colConfirmed
        '
        Me.colConfirmed.Title = "Confirmed"
        Me.colConfirmed.VisibleIndex = 9
        '
        'colConfirmedDate
        '
        Me.colConfirmedDate.Title = "Confirmed Date"
        Me.colConfirmedDate.VisibleIndex = 10
        '
        'colConfirmedBy
        '
        Me.colConfirmedBy.Title = "Confirmed By"
        Me.colConfirmedBy.VisibleIndex = 11
        '
        'colTaskType
        '
        Me.colTaskType.Title = "Task Type"
        Me.colTaskType.VisibleIndex = 12
        Me.colTaskType.Width = 294
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 13
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 14
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 15
        '
        'colDateDue
        '
        Me.colDateDue.Title = "Date Due"
        Me.colDateDue.VisibleIndex = 16
        '
        'colReminderFlag
        '
        Me.colReminderFlag.Title = "Reminder Flag"
        Me.colReminderFlag.VisibleIndex = 17
        '
        'colReminder
        '
        Me.colReminder.Title = "Reminder Date"
        Me.colReminder.VisibleIndex = 18
        '
        'colStarted
        '
        Me.colStarted.Title = "Started"
        Me.colStarted.VisibleIndex = 19
        '
        'colDateStarted
        '
        Me.colDateStarted.Title = "Date Started"
        Me.colDateStarted.VisibleIndex = 20
        '
        'colStartedBy
        '
        Me.colStartedBy.Title = "Started By"
        Me.colStartedBy.VisibleIndex = 21
        '
        'colClosed
        '
        Me.colClosed.Title = "Closed"
        Me.colClosed.VisibleIndex = 22
        '
        'colDateClosed
        '
        Me.colDateClosed.Title = "Date Closed"
        Me.colDateClosed.VisibleIndex = 23
        '
        'colClosedBy
        '
        Me.colClosedBy.Title = "Closed By"
        Me.colClosedBy.VisibleIndex = 24
        '
        'colGlobalTask
        '
        Me.colGlobalTask.Title = "Global Task"
        Me.colGlobalTask.VisibleIndex = 25
        '
        'colContactID
        '
        Me.colContactID.Title = "Contact ID"
        Me.colContactID.VisibleIndex = 26
        '
        'colProfileID
        '
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 27
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 28
        Me.colNotes.Width = 454
        '
        'colProjectID
        '
        Me.colProjectID.Title = "Project ID"
        Me.colProjectID.VisibleIndex = 29
        '
        'colHours
        '
        Me.colHours.Title = "Hours"
        Me.colHours.VisibleIndex = 30
        '
        'colIsPublic
        '
        Me.colIsPublic.Title = "Is Public"
        Me.colIsPublic.VisibleIndex = 31
        '
        'colAssignedBy
        '
        Me.colAssignedBy.Title = "AssignedBy"
        Me.colAssignedBy.VisibleIndex = 32
        '
        'colDateAssigned
        '
        Me.colDateAssigned.Title = "Date Assigned"
        Me.colDateAssigned.VisibleIndex = 33
        '
        'colHoursProjected
        '
        Me.colHoursProjected.Title = "Hours Projected"
        Me.colHoursProjected.VisibleIndex = 34
        '
        'colExpr1
        '
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.VisibleIndex = 35
        '
        'colExpr2
        '
        Me.colExpr2.Title = "Expr2"
        Me.colExpr2.VisibleIndex = 36
        '
        'colExpr3
        '
        Me.colExpr3.Title = "Expr3"
        Me.colExpr3.VisibleIndex = 37
        '
        'colExpr4
        '
        Me.colExpr4.Title = "Expr4"
        Me.colExpr4.VisibleIndex = 38
        '
        'colFontColor
        '
        Me.colFontColor.Title = "FontColor"
        Me.colFontColor.VisibleIndex = 39
        '
        'colBackColor
        '
        Me.colBackColor.Title = "BackColor"
        Me.colBackColor.VisibleIndex = 40
        '
        'colCustStatus
        '
        Me.colCustStatus.Title = "Customer Status"
        Me.colCustStatus.VisibleIndex = 41
        Me.colCustStatus.Width = 145
        '
        'colAssignedToUsername
        '
        Me.colAssignedToUsername.Title = "AssignedToUsername"
        Me.colAssignedToUsername.VisibleIndex = 42
        '
        'colContactProfileName
        '
        Me.colContactProfileName.Title = "Organization Contact"
        Me.colContactProfileName.VisibleIndex = 43
        Me.colContactProfileName.Width = 210
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedByUserNum6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedByUsername6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileName6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectName6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaskId6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UserNum6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Priority6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MustConfirm6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Confirmed6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ConfirmedDate6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ConfirmedBy6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TaskType6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateDue6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReminderFlag6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Reminder6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Started6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateStarted6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartedBy6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Closed6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateClosed6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ClosedBy6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GlobalTask6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContactID6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProjectID6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Hours6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IsPublic6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedBy6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateAssigned6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1HoursProjected6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr16)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr26)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr36)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Expr46)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FontColor6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BackColor6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CustStatus6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AssignedToUsername6)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContactProfileName4)
        '
        'DsTaskStartUp1
        '
        Me.DsTaskStartUp1.DataSetName = "dsTaskStartUp"
        Me.DsTaskStartUp1.EnforceConstraints = False
        Me.DsTaskStartUp1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTaskStartUp1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedByUserNum6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedByUsername6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileName6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectName6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaskId6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UserNum6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Priority6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MustConfirm6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Confirmed6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ConfirmedDate6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ConfirmedBy6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TaskType6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateDue6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReminderFlag6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Reminder6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Started6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateStarted6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartedBy6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Closed6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateClosed6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ClosedBy6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GlobalTask6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContactID6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProjectID6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Hours6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IsPublic6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedBy6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateAssigned6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1HoursProjected6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr16)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr26)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr36)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Expr46)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FontColor6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BackColor6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CustStatus6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AssignedToUsername6)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContactProfileName4)
        '
        'lblTaskCount
        '
        Me.lblTaskCount.AutoSize = True
        Me.lblTaskCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaskCount.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskCount.Location = New System.Drawing.Point(3, 407)
        Me.lblTaskCount.Name = "lblTaskCount"
        Me.lblTaskCount.Size = New System.Drawing.Size(85, 14)
        Me.lblTaskCount.TabIndex = 25
        Me.lblTaskCount.Text = "Task Count:"
        '
        'lblTasksDisabledOverlay
        '
        Me.lblTasksDisabledOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTasksDisabledOverlay.Location = New System.Drawing.Point(0, 0)
        Me.lblTasksDisabledOverlay.Name = "lblEmailDisabledOverlay"
        Me.lblTasksDisabledOverlay.Size = New System.Drawing.Size(835, 472)
        Me.lblTasksDisabledOverlay.TabIndex = 14
        Me.lblTasksDisabledOverlay.Text = "This feature is not available for your version of BelbeNix Connect. To upgrade you" &
    "r BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0199."
        Me.lblTasksDisabledOverlay.Visible = False
        Me.lblTasksDisabledOverlay.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkShowTasksForDepartment)
        Me.Panel1.Controls.Add(Me.cmdMyTasksRefresh)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.dteMyTasksEndDate)
        Me.Panel1.Controls.Add(Me.dteMyTasksStartDate)
        Me.Panel1.Controls.Add(Me.chkMyTasksLimitDateRange)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(695, 43)
        Me.Panel1.TabIndex = 24
        '
        'chkShowTasksForDepartment
        '
        Me.chkShowTasksForDepartment.AutoSize = True
        Me.chkShowTasksForDepartment.Location = New System.Drawing.Point(3, 23)
        Me.chkShowTasksForDepartment.Name = "chkShowTasksForDepartment"
        Me.chkShowTasksForDepartment.Size = New System.Drawing.Size(239, 18)
        Me.chkShowTasksForDepartment.TabIndex = 6
        Me.chkShowTasksForDepartment.Text = "Show all tasks for my department"
        Me.chkShowTasksForDepartment.UseVisualStyleBackColor = True
        '
        'cmdMyTasksRefresh
        '
        Me.cmdMyTasksRefresh.Location = New System.Drawing.Point(595, 1)
        Me.cmdMyTasksRefresh.Name = "cmdMyTasksRefresh"
        Me.cmdMyTasksRefresh.Size = New System.Drawing.Size(75, 23)
        Me.cmdMyTasksRefresh.TabIndex = 5
        Me.cmdMyTasksRefresh.Text = "Refresh"
        Me.cmdMyTasksRefresh.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(422, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "To:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(243, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "From:"
        '
        'dteMyTasksEndDate
        '
        Me.dteMyTasksEndDate.Enabled = False
        Me.dteMyTasksEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteMyTasksEndDate.Location = New System.Drawing.Point(455, 1)
        Me.dteMyTasksEndDate.Name = "dteMyTasksEndDate"
        Me.dteMyTasksEndDate.Size = New System.Drawing.Size(118, 22)
        Me.dteMyTasksEndDate.TabIndex = 2
        '
        'dteMyTasksStartDate
        '
        Me.dteMyTasksStartDate.Enabled = False
        Me.dteMyTasksStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteMyTasksStartDate.Location = New System.Drawing.Point(292, 2)
        Me.dteMyTasksStartDate.Name = "dteMyTasksStartDate"
        Me.dteMyTasksStartDate.Size = New System.Drawing.Size(113, 22)
        Me.dteMyTasksStartDate.TabIndex = 1
        '
        'chkMyTasksLimitDateRange
        '
        Me.chkMyTasksLimitDateRange.AutoSize = True
        Me.chkMyTasksLimitDateRange.Location = New System.Drawing.Point(3, 5)
        Me.chkMyTasksLimitDateRange.Name = "chkMyTasksLimitDateRange"
        Me.chkMyTasksLimitDateRange.Size = New System.Drawing.Size(225, 18)
        Me.chkMyTasksLimitDateRange.TabIndex = 0
        Me.chkMyTasksLimitDateRange.Text = "Limit By Date Range (Date Due)"
        Me.chkMyTasksLimitDateRange.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtTotalTaskHours)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.cmdTaskHoursRefresh)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.dteTaskHoursEndDate)
        Me.TabPage4.Controls.Add(Me.dteTaskHoursStartDate)
        Me.TabPage4.Controls.Add(Me.dgTaskHours)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(701, 424)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "My Task Hours:"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtTotalTaskHours
        '
        Me.txtTotalTaskHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalTaskHours.Location = New System.Drawing.Point(595, 7)
        Me.txtTotalTaskHours.Name = "txtTotalTaskHours"
        Me.txtTotalTaskHours.ReadOnly = True
        Me.txtTotalTaskHours.Size = New System.Drawing.Size(100, 22)
        Me.txtTotalTaskHours.TabIndex = 7
        Me.txtTotalTaskHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(505, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Total Hours:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Task Hours From:"
        '
        'cmdTaskHoursRefresh
        '
        Me.cmdTaskHoursRefresh.Location = New System.Drawing.Point(416, 6)
        Me.cmdTaskHoursRefresh.Name = "cmdTaskHoursRefresh"
        Me.cmdTaskHoursRefresh.Size = New System.Drawing.Size(68, 23)
        Me.cmdTaskHoursRefresh.TabIndex = 4
        Me.cmdTaskHoursRefresh.Text = "Refresh"
        Me.cmdTaskHoursRefresh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(255, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To:"
        '
        'dteTaskHoursEndDate
        '
        Me.dteTaskHoursEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTaskHoursEndDate.Location = New System.Drawing.Point(290, 6)
        Me.dteTaskHoursEndDate.Name = "dteTaskHoursEndDate"
        Me.dteTaskHoursEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteTaskHoursEndDate.TabIndex = 2
        '
        'dteTaskHoursStartDate
        '
        Me.dteTaskHoursStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteTaskHoursStartDate.Location = New System.Drawing.Point(129, 6)
        Me.dteTaskHoursStartDate.Name = "dteTaskHoursStartDate"
        Me.dteTaskHoursStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteTaskHoursStartDate.TabIndex = 1
        '
        'dgTaskHours
        '
        Me.dgTaskHours.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_ID1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_TaskID1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_Usernum1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_Date1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_Hours1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_Descr1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_DateCreated1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_DateChanged1)
        Me.dgTaskHours.Columns.Add(Me.colTasksUserTime_ChangedBy1)
        Me.dgTaskHours.Columns.Add(Me.colUsername1)
        Me.dgTaskHours.Columns.Add(Me.colTaskTitle1)
        Me.dgTaskHours.Columns.Add(Me.colProjectName4)
        Me.dgTaskHours.Columns.Add(Me.colContactProfileName4)
        Me.dgTaskHours.Columns.Add(Me.colProfileName4)
        Me.dgTaskHours.Columns.Add(Me.colTaskType4)
        Me.dgTaskHours.DataMember = "TasksUserTime"
        Me.dgTaskHours.DataRowTemplate = Me.dataRowTemplate2
        Me.dgTaskHours.DataSource = Me.DsTaskHours1
        Me.dgTaskHours.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgTaskHours.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgTaskHours.Location = New System.Drawing.Point(3, 34)
        Me.dgTaskHours.Name = "dgTaskHours"
        Me.dgTaskHours.ReadOnly = True
        Me.dgTaskHours.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgTaskHours.Size = New System.Drawing.Size(695, 395)
        Me.dgTaskHours.TabIndex = 0
        '
        'colTasksUserTime_ID
        '
        Me.colTasksUserTime_ID.Title = "TasksUserTime_ID"
        Me.colTasksUserTime_ID.VisibleIndex = 4
        Me.colTasksUserTime_ID.Width = 125
        '
        'colTasksUserTime_TaskID
        '
        Me.colTasksUserTime_TaskID.Title = "Task ID"
        Me.colTasksUserTime_TaskID.VisibleIndex = 5
        '
        'colTasksUserTime_Usernum
        '
        Me.colTasksUserTime_Usernum.Title = "Usernum"
        Me.colTasksUserTime_Usernum.VisibleIndex = 6
        Me.colTasksUserTime_Usernum.Width = 239
        '
        'colTasksUserTime_Date
        '
        Me.colTasksUserTime_Date.Title = "Date"
        Me.colTasksUserTime_Date.VisibleIndex = 0
        Me.colTasksUserTime_Date.Width = 125
        '
        'colTasksUserTime_Hours
        '
        Me.colTasksUserTime_Hours.Title = "Hours"
        Me.colTasksUserTime_Hours.VisibleIndex = 1
        '
        'colTasksUserTime_Descr
        '
        Me.colTasksUserTime_Descr.Title = "Description"
        Me.colTasksUserTime_Descr.VisibleIndex = 2
        Me.colTasksUserTime_Descr.Width = 545
        '
        'colTasksUserTime_DateCreated
        '
        Me.colTasksUserTime_DateCreated.Title = "Date Created"
        Me.colTasksUserTime_DateCreated.VisibleIndex = 7
        Me.colTasksUserTime_DateCreated.Width = 177
        '
        'colTasksUserTime_DateChanged
        '
        Me.colTasksUserTime_DateChanged.Title = "Date Changed"
        Me.colTasksUserTime_DateChanged.VisibleIndex = 8
        Me.colTasksUserTime_DateChanged.Width = 178
        '
        'colTasksUserTime_ChangedBy
        '
        Me.colTasksUserTime_ChangedBy.Title = "Changed By"
        Me.colTasksUserTime_ChangedBy.VisibleIndex = 9
        Me.colTasksUserTime_ChangedBy.Width = 224
        '
        'colUsername
        '
        Me.colUsername.Title = "Username"
        Me.colUsername.VisibleIndex = 10
        Me.colUsername.Width = 127
        '
        'colTaskTitle
        '
        Me.colTaskTitle.Title = "Task Title"
        Me.colTaskTitle.VisibleIndex = 3
        Me.colTaskTitle.Width = 417
        '
        'colProjectName2
        '
        Me.colProjectName2.Title = "Project Name"
        Me.colProjectName2.VisibleIndex = 11
        Me.colProjectName2.Width = 407
        '
        'colContactProfileName2
        '
        Me.colContactProfileName2.Title = "Organization Contact"
        Me.colContactProfileName2.VisibleIndex = 12
        Me.colContactProfileName2.Width = 225
        '
        'colProfileName2
        '
        Me.colProfileName2.Title = "Profile Name"
        Me.colProfileName2.VisibleIndex = 13
        Me.colProfileName2.Width = 441
        '
        'colTaskType2
        '
        Me.colTaskType2.Title = "Task Type"
        Me.colTaskType2.VisibleIndex = 14
        Me.colTaskType2.Width = 294
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_ID3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_TaskID3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_Usernum3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_Date3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_Hours3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_Descr3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_DateCreated3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_DateChanged3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TasksUserTime_ChangedBy3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Username3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TaskTitle3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProjectName3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ContactProfileName2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileName1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TaskType1)
        '
        'DsTaskHours1
        '
        Me.DsTaskHours1.DataSetName = "dsTaskHours"
        Me.DsTaskHours1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_ID3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_TaskID3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_Usernum3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_Date3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_Hours3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_Descr3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_DateCreated3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_DateChanged3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TasksUserTime_ChangedBy3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Username3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TaskTitle3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProjectName3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ContactProfileName2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileName1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TaskType1)
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.dgAssociatedTasks)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(701, 424)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "My Associated Tasks:"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'dgAssociatedTasks
        '
        Me.dgAssociatedTasks.Columns.Add(Me.colAssignedByUserNum3)
        Me.dgAssociatedTasks.Columns.Add(Me.colAssignedByUsername3)
        Me.dgAssociatedTasks.Columns.Add(Me.colProfileName5)
        Me.dgAssociatedTasks.Columns.Add(Me.colProjectName5)
        Me.dgAssociatedTasks.Columns.Add(Me.colTaskId3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDescr3)
        Me.dgAssociatedTasks.Columns.Add(Me.colUserNum3)
        Me.dgAssociatedTasks.Columns.Add(Me.colPriority3)
        Me.dgAssociatedTasks.Columns.Add(Me.colMustConfirm3)
        Me.dgAssociatedTasks.Columns.Add(Me.colConfirmed3)
        Me.dgAssociatedTasks.Columns.Add(Me.colConfirmedDate3)
        Me.dgAssociatedTasks.Columns.Add(Me.colConfirmedBy3)
        Me.dgAssociatedTasks.Columns.Add(Me.colTaskType5)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateCreated3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateChanged3)
        Me.dgAssociatedTasks.Columns.Add(Me.colChangedBy3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateDue3)
        Me.dgAssociatedTasks.Columns.Add(Me.colReminderFlag3)
        Me.dgAssociatedTasks.Columns.Add(Me.colReminder3)
        Me.dgAssociatedTasks.Columns.Add(Me.colStarted3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateStarted3)
        Me.dgAssociatedTasks.Columns.Add(Me.colStartedBy3)
        Me.dgAssociatedTasks.Columns.Add(Me.colClosed3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateClosed3)
        Me.dgAssociatedTasks.Columns.Add(Me.colClosedBy3)
        Me.dgAssociatedTasks.Columns.Add(Me.colGlobalTask3)
        Me.dgAssociatedTasks.Columns.Add(Me.colContactID3)
        Me.dgAssociatedTasks.Columns.Add(Me.colProfileID3)
        Me.dgAssociatedTasks.Columns.Add(Me.colNotes3)
        Me.dgAssociatedTasks.Columns.Add(Me.colProjectID3)
        Me.dgAssociatedTasks.Columns.Add(Me.colHours3)
        Me.dgAssociatedTasks.Columns.Add(Me.colIsPublic3)
        Me.dgAssociatedTasks.Columns.Add(Me.colAssignedBy3)
        Me.dgAssociatedTasks.Columns.Add(Me.colDateAssigned3)
        Me.dgAssociatedTasks.Columns.Add(Me.colHoursProjected3)
        Me.dgAssociatedTasks.Columns.Add(Me.colExpr13)
        Me.dgAssociatedTasks.Columns.Add(Me.colExpr23)
        Me.dgAssociatedTasks.Columns.Add(Me.colExpr33)
        Me.dgAssociatedTasks.Columns.Add(Me.colExpr43)
        Me.dgAssociatedTasks.Columns.Add(Me.colFontColor3)
        Me.dgAssociatedTasks.Columns.Add(Me.colBackColor3)
        Me.dgAssociatedTasks.Columns.Add(Me.colCustStatus3)
        Me.dgAssociatedTasks.Columns.Add(Me.colAssignedToUsername3)
        Me.dgAssociatedTasks.Columns.Add(Me.colContactProfileName5)
        Me.dgAssociatedTasks.DataMember = "Tasks"
        Me.dgAssociatedTasks.DataRowTemplate = Me.DataRow1
        Me.dgAssociatedTasks.DataSource = Me.DsTaskStartUp2
        Me.dgAssociatedTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAssociatedTasks.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgAssociatedTasks.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgAssociatedTasks.Location = New System.Drawing.Point(0, 0)
        Me.dgAssociatedTasks.Name = "dgAssociatedTasks"
        Me.dgAssociatedTasks.ReadOnly = True
        Me.dgAssociatedTasks.Size = New System.Drawing.Size(701, 425)
        Me.dgAssociatedTasks.TabIndex = 24
        '
        'colAssignedByUserNum1
        '
        Me.colAssignedByUserNum1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedByUserNum1.Title = "AssignedByUserNum"
        Me.colAssignedByUserNum1.VisibleIndex = 5
        Me.colAssignedByUserNum1.Width = 153
        '
        'colAssignedByUsername1
        '
        Me.colAssignedByUsername1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAssignedByUsername1.Title = "Assigned By"
        Me.colAssignedByUsername1.VisibleIndex = 3
        Me.colAssignedByUsername1.Width = 199
        '
        'colProfileName1
        '
        Me.colProfileName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileName1.Title = "Profile Name"
        Me.colProfileName1.VisibleIndex = 4
        Me.colProfileName1.Width = 338
        '
        'colProjectName1
        '
        Me.colProjectName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProjectName1.Title = "Project Name"
        Me.colProjectName1.VisibleIndex = 6
        Me.colProjectName1.Width = 239
        '
        'colTaskId1
        '
        Me.colTaskId1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaskId1.Title = "Task ID"
        Me.colTaskId1.VisibleIndex = 7
        '
        'colDescr1
        '
        Me.colDescr1.Title = "Description"
        Me.colDescr1.VisibleIndex = 1
        Me.colDescr1.Width = 366
        '
        'colUserNum1
        '
        Me.colUserNum1.Title = "UserNum"
        Me.colUserNum1.VisibleIndex = 8
        '
        'colPriority1
        '
        Me.colPriority1.Title = "Priority"
        Me.colPriority1.VisibleIndex = 9
        '
        'colMustConfirm1
        '
        Me.colMustConfirm1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMustConfirm1.Title = "Must Confirm"
        Me.colMustConfirm1.VisibleIndex = 10
        '
        'colConfirmed1
        '
        Me.colConfirmed1.Title = "Confirmed"
        Me.colConfirmed1.VisibleIndex = 11
        '
        'colConfirmedDate1
        '
        Me.colConfirmedDate1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colConfirmedDate1.Title = "Confirmed Date"
        Me.colConfirmedDate1.VisibleIndex = 12
        '
        'colConfirmedBy1
        '
        Me.colConfirmedBy1.Title = "ConfirmedBy"
        Me.colConfirmedBy1.VisibleIndex = 13
        '
        'colTaskType1
        '
        Me.colTaskType1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaskType1.Title = "Task Type"
        Me.colTaskType1.VisibleIndex = 14
        Me.colTaskType1.Width = 265
        '
        'colDateCreated1
        '
        Me.colDateCreated1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated1.Title = "Date Created"
        Me.colDateCreated1.VisibleIndex = 15
        '
        'colDateChanged1
        '
        Me.colDateChanged1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged1.Title = "Date Changed"
        Me.colDateChanged1.VisibleIndex = 16
        '
        'colChangedBy1
        '
        Me.colChangedBy1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy1.Title = "Changed By"
        Me.colChangedBy1.VisibleIndex = 17
        '
        'colDateDue1
        '
        Me.colDateDue1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateDue1.Title = "Date Due"
        Me.colDateDue1.VisibleIndex = 18
        '
        'colReminderFlag1
        '
        Me.colReminderFlag1.Title = "ReminderFlag"
        Me.colReminderFlag1.VisibleIndex = 19
        '
        'colReminder1
        '
        Me.colReminder1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReminder1.Title = "Reminder Date "
        Me.colReminder1.VisibleIndex = 20
        '
        'colStarted1
        '
        Me.colStarted1.Title = "Started"
        Me.colStarted1.VisibleIndex = 21
        '
        'colDateStarted1
        '
        Me.colDateStarted1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateStarted1.Title = "Date Started"
        Me.colDateStarted1.VisibleIndex = 22
        '
        'colStartedBy1
        '
        Me.colStartedBy1.Title = "StartedBy"
        Me.colStartedBy1.VisibleIndex = 23
        '
        'colClosed1
        '
        Me.colClosed1.Title = "Closed"
        Me.colClosed1.VisibleIndex = 24
        '
        'colDateClosed1
        '
        Me.colDateClosed1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateClosed1.Title = "Date Closed"
        Me.colDateClosed1.VisibleIndex = 25
        '
        'colClosedBy1
        '
        Me.colClosedBy1.Title = "ClosedBy"
        Me.colClosedBy1.VisibleIndex = 26
        '
        'colGlobalTask1
        '
        Me.colGlobalTask1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colGlobalTask1.Title = "Global Task"
        Me.colGlobalTask1.VisibleIndex = 27
        '
        'colContactID1
        '
        Me.colContactID1.Title = "ContactID"
        Me.colContactID1.VisibleIndex = 28
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 29
        '
        'colNotes1
        '
        Me.colNotes1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotes1.Title = "Notes"
        Me.colNotes1.VisibleIndex = 30
        Me.colNotes1.Width = 333
        '
        'colProjectID1
        '
        Me.colProjectID1.Title = "ProjectID"
        Me.colProjectID1.VisibleIndex = 31
        '
        'colHours1
        '
        Me.colHours1.Title = "Hours"
        Me.colHours1.VisibleIndex = 32
        '
        'colIsPublic1
        '
        Me.colIsPublic1.Title = "IsPublic"
        Me.colIsPublic1.VisibleIndex = 33
        '
        'colAssignedBy1
        '
        Me.colAssignedBy1.Title = "AssignedBy"
        Me.colAssignedBy1.VisibleIndex = 34
        '
        'colDateAssigned1
        '
        Me.colDateAssigned1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateAssigned1.Title = "Date Assigned"
        Me.colDateAssigned1.VisibleIndex = 35
        '
        'colHoursProjected1
        '
        Me.colHoursProjected1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHoursProjected1.Title = "Hours Projected"
        Me.colHoursProjected1.VisibleIndex = 36
        Me.colHoursProjected1.Width = 122
        '
        'colExpr11
        '
        Me.colExpr11.Title = "Expr1"
        Me.colExpr11.VisibleIndex = 37
        '
        'colExpr21
        '
        Me.colExpr21.Title = "Expr2"
        Me.colExpr21.VisibleIndex = 38
        '
        'colExpr31
        '
        Me.colExpr31.Title = "Expr3"
        Me.colExpr31.VisibleIndex = 39
        '
        'colExpr41
        '
        Me.colExpr41.Title = "Expr4"
        Me.colExpr41.VisibleIndex = 40
        '
        'colFontColor1
        '
        Me.colFontColor1.Title = "FontColor"
        Me.colFontColor1.VisibleIndex = 41
        '
        'colBackColor1
        '
        Me.colBackColor1.Title = "BackColor"
        Me.colBackColor1.VisibleIndex = 42
        '
        'colCustStatus1
        '
        Me.colCustStatus1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCustStatus1.Title = "Customer Status"
        Me.colCustStatus1.VisibleIndex = 2
        Me.colCustStatus1.Width = 201
        '
        'colAssignedToUsername1
        '
        Me.colAssignedToUsername1.Title = "Assigned To"
        Me.colAssignedToUsername1.VisibleIndex = 0
        Me.colAssignedToUsername1.Width = 209
        '
        'colContactProfileName1
        '
        Me.colContactProfileName1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colContactProfileName1.Title = "Organization Contact"
        Me.colContactProfileName1.VisibleIndex = 43
        Me.colContactProfileName1.Width = 248
        '
        'DataRow1
        '
        Me.DataRow1.Cells.Add(Me.cellDataRow1AssignedByUserNum3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1AssignedByUsername3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProfileName3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProjectName3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1TaskId3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Descr3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1UserNum3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Priority3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1MustConfirm3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Confirmed3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ConfirmedDate3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ConfirmedBy3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1TaskType3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateCreated3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateChanged3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ChangedBy3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateDue3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ReminderFlag3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Reminder3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Started3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateStarted3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1StartedBy3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Closed3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateClosed3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ClosedBy3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1GlobalTask3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ContactID3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProfileID3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Notes3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ProjectID3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Hours3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1IsPublic3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1AssignedBy3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1DateAssigned3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1HoursProjected3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Expr13)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Expr23)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Expr33)
        Me.DataRow1.Cells.Add(Me.cellDataRow1Expr43)
        Me.DataRow1.Cells.Add(Me.cellDataRow1FontColor3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1BackColor3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1CustStatus3)
        Me.DataRow1.Cells.Add(Me.cellDataRow1AssignedToUsername4)
        Me.DataRow1.Cells.Add(Me.cellDataRow1ContactProfileName4)
        '
        'DsTaskStartUp2
        '
        Me.DsTaskStartUp2.DataSetName = "dsTaskStartUp"
        Me.DsTaskStartUp2.EnforceConstraints = False
        Me.DsTaskStartUp2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTaskStartUp2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3AssignedByUserNum3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3AssignedByUsername3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileName3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProjectName3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3TaskId3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Descr3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3UserNum3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Priority3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3MustConfirm3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Confirmed3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ConfirmedDate3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ConfirmedBy3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3TaskType3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateCreated3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateChanged3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ChangedBy3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateDue3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ReminderFlag3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Reminder3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Started3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateStarted3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3StartedBy3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Closed3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateClosed3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ClosedBy3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3GlobalTask3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ContactID3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileID3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Notes3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProjectID3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Hours3)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3IsPublic3)
    End Sub

End Class
