Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports Xceed.Grid

Partial Class frmStartUp
    Inherits WC_WindowsForm

    Private Sub InitializeComponent()
        Me.lstvColorLegend = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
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
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr2 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr3 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr4 = New Xceed.Grid.DataBoundColumn()
        Me.colFontColor = New Xceed.Grid.DataBoundColumn()
        Me.colBackColor = New Xceed.Grid.DataBoundColumn()
        Me.colCustStatus = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUsername = New Xceed.Grid.DataBoundColumn()
        Me.colContactProfileName = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AssignedByUserNum2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedByUsername2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectName2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskId2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserNum2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Priority2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MustConfirm2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Confirmed2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedDate2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedBy2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskType2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReminderFlag2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Reminder2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Started2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateStarted2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartedBy2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Closed2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateClosed2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ClosedBy2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GlobalTask2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContactID2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Hours2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedBy2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateAssigned2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HoursProjected2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr12 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr22 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr32 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr42 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FontColor2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BackColor2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CustStatus2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToUsername2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContactProfileName = New Xceed.Grid.DataCell()
        Me.DsTaskStartUp1 = New dsTaskStartUp()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1AssignedByUserNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedByUsername2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectName2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskId2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Priority2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MustConfirm2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Confirmed2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskType2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReminderFlag2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Reminder2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Started2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateStarted2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Closed2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateClosed2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ClosedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GlobalTask2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContactID2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Hours2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateAssigned2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HoursProjected2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr12 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr22 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr32 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr42 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FontColor2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BackColor2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CustStatus2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToUsername2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContactProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.lblTaskCount = New System.Windows.Forms.Label()
        Me.lblTasksDisabledOverlay = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkShowTasksForDepartment = New System.Windows.Forms.CheckBox()
        Me.cmdMyTasksRefresh = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dteMyTasksEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteMyTasksStartDate = New System.Windows.Forms.DateTimePicker()
        Me.chkMyTasksLimitDateRange = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtTotalTaskHours = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdTaskHoursRefresh = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteTaskHoursEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dteTaskHoursStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dgTaskHours = New Xceed.Grid.GridControl()
        Me.colTasksUserTime_ID = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_TaskID = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_Usernum = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_Date = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_Hours = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_Descr = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_DateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_DateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colTasksUserTime_ChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colUsername = New Xceed.Grid.DataBoundColumn()
        Me.colTaskTitle = New Xceed.Grid.DataBoundColumn()
        Me.colProjectName2 = New Xceed.Grid.DataBoundColumn()
        Me.colContactProfileName2 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName2 = New Xceed.Grid.DataBoundColumn()
        Me.colTaskType2 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2TasksUserTime_ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_TaskID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_Usernum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_Date = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_Hours = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TasksUserTime_ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Username = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TaskTitle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProjectName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ContactProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TaskType = New Xceed.Grid.DataCell()
        Me.DsTaskHours1 = New dsTaskHours()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2TasksUserTime_ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_TaskID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_Usernum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_Date = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_Hours = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TasksUserTime_ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Username = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TaskTitle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ContactProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dgAssociatedTasks = New Xceed.Grid.GridControl()
        Me.colAssignedByUserNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedByUsername1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileName1 = New Xceed.Grid.DataBoundColumn()
        Me.colProjectName1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaskId1 = New Xceed.Grid.DataBoundColumn()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colUserNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colPriority1 = New Xceed.Grid.DataBoundColumn()
        Me.colMustConfirm1 = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmed1 = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmedDate1 = New Xceed.Grid.DataBoundColumn()
        Me.colConfirmedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaskType1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateDue1 = New Xceed.Grid.DataBoundColumn()
        Me.colReminderFlag1 = New Xceed.Grid.DataBoundColumn()
        Me.colReminder1 = New Xceed.Grid.DataBoundColumn()
        Me.colStarted1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateStarted1 = New Xceed.Grid.DataBoundColumn()
        Me.colStartedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colClosed1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateClosed1 = New Xceed.Grid.DataBoundColumn()
        Me.colClosedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colGlobalTask1 = New Xceed.Grid.DataBoundColumn()
        Me.colContactID1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colNotes1 = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID1 = New Xceed.Grid.DataBoundColumn()
        Me.colHours1 = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic1 = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateAssigned1 = New Xceed.Grid.DataBoundColumn()
        Me.colHoursProjected1 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr11 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr21 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr31 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr41 = New Xceed.Grid.DataBoundColumn()
        Me.colFontColor1 = New Xceed.Grid.DataBoundColumn()
        Me.colBackColor1 = New Xceed.Grid.DataBoundColumn()
        Me.colCustStatus1 = New Xceed.Grid.DataBoundColumn()
        Me.colAssignedToUsername1 = New Xceed.Grid.DataBoundColumn()
        Me.colContactProfileName1 = New Xceed.Grid.DataBoundColumn()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.DataCell1 = New Xceed.Grid.DataCell()
        Me.DataCell2 = New Xceed.Grid.DataCell()
        Me.DataCell3 = New Xceed.Grid.DataCell()
        Me.DataCell4 = New Xceed.Grid.DataCell()
        Me.DataCell5 = New Xceed.Grid.DataCell()
        Me.DataCell6 = New Xceed.Grid.DataCell()
        Me.DataCell7 = New Xceed.Grid.DataCell()
        Me.DataCell8 = New Xceed.Grid.DataCell()
        Me.DataCell9 = New Xceed.Grid.DataCell()
        Me.DataCell10 = New Xceed.Grid.DataCell()
        Me.DataCell11 = New Xceed.Grid.DataCell()
        Me.DataCell12 = New Xceed.Grid.DataCell()
        Me.DataCell13 = New Xceed.Grid.DataCell()
        Me.DataCell14 = New Xceed.Grid.DataCell()
        Me.DataCell15 = New Xceed.Grid.DataCell()
        Me.DataCell16 = New Xceed.Grid.DataCell()
        Me.DataCell17 = New Xceed.Grid.DataCell()
        Me.DataCell18 = New Xceed.Grid.DataCell()
        Me.DataCell19 = New Xceed.Grid.DataCell()
        Me.DataCell20 = New Xceed.Grid.DataCell()
        Me.DataCell21 = New Xceed.Grid.DataCell()
        Me.DataCell22 = New Xceed.Grid.DataCell()
        Me.DataCell23 = New Xceed.Grid.DataCell()
        Me.DataCell24 = New Xceed.Grid.DataCell()
        Me.DataCell25 = New Xceed.Grid.DataCell()
        Me.DataCell26 = New Xceed.Grid.DataCell()
        Me.DataCell27 = New Xceed.Grid.DataCell()
        Me.DataCell28 = New Xceed.Grid.DataCell()
        Me.DataCell29 = New Xceed.Grid.DataCell()
        Me.DataCell30 = New Xceed.Grid.DataCell()
        Me.DataCell31 = New Xceed.Grid.DataCell()
        Me.DataCell32 = New Xceed.Grid.DataCell()
        Me.DataCell33 = New Xceed.Grid.DataCell()
        Me.DataCell34 = New Xceed.Grid.DataCell()
        Me.DataCell35 = New Xceed.Grid.DataCell()
        Me.DataCell36 = New Xceed.Grid.DataCell()
        Me.DataCell37 = New Xceed.Grid.DataCell()
        Me.DataCell38 = New Xceed.Grid.DataCell()
        Me.DataCell39 = New Xceed.Grid.DataCell()
        Me.DataCell40 = New Xceed.Grid.DataCell()
        Me.DataCell41 = New Xceed.Grid.DataCell()
        Me.DataCell42 = New Xceed.Grid.DataCell()
        Me.cellDataRow1AssignedToUsername = New Xceed.Grid.DataCell()
        Me.cellDataRow1ContactProfileName = New Xceed.Grid.DataCell()
        Me.DsTaskStartUp2 = New dsTaskStartUp()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.ColumnManagerCell1 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell2 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell3 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell4 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell5 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell6 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell7 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell8 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell9 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell10 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell11 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell12 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell13 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell14 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell15 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell16 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell17 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell18 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell19 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell20 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell21 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell22 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell23 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell24 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell25 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell26 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell27 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell28 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell29 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell30 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell31 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell32 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell33 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell34 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell35 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell36 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell37 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell38 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell39 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell40 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell41 = New Xceed.Grid.ColumnManagerCell()
        Me.ColumnManagerCell42 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AssignedToUsername = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ContactProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.lnkUsersGroup = New System.Windows.Forms.LinkLabel()
        Me.lblTaskLegend = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.celldataRowTemplate1AssignedByUserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedByUsername = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskId = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UserNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Priority = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MustConfirm = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Confirmed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ConfirmedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TaskType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReminderFlag = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Reminder = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Started = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateStarted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Closed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateClosed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ClosedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GlobalTask = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContactID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Hours = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateAssigned = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1HoursProjected = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Expr4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FontColor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BackColor = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CustStatus = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AssignedToUsername = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedByUsername = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskId = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Priority = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MustConfirm = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Confirmed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ConfirmedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReminderFlag = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Reminder = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateClosed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ClosedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GlobalTask = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Hours = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateAssigned = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1HoursProjected = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Expr4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FontColor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BackColor = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CustStatus = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AssignedToUsername = New Xceed.Grid.ColumnManagerCell()
        Me.lnkMangageDashboardReports = New System.Windows.Forms.LinkLabel()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daTaskStartUp = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daTaskHours = New System.Data.SqlClient.SqlDataAdapter()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.cellColumnManagerRow1AssignedByUserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedByUserNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUsername1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedByUsername1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskId1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskId1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UserNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UserNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Priority1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Priority1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1MustConfirm1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1MustConfirm1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Confirmed1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Confirmed1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskType1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskType1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateDue1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateDue1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ReminderFlag1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ReminderFlag1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Reminder1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Reminder1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Started1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Started1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateStarted1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateStarted1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1StartedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1StartedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Closed1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Closed1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateClosed1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateClosed1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ClosedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ClosedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1GlobalTask1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1GlobalTask1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ContactID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ContactID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Notes1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Notes1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Hours1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Hours1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsPublic1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsPublic1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateAssigned1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateAssigned1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1HoursProjected1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1HoursProjected1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr11 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr21 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr21 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr31 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr31 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr41 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr41 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1FontColor1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FontColor1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BackColor1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BackColor1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CustStatus1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CustStatus1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedToUsername1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedToUsername1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_ID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_ID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_TaskID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_TaskID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Usernum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Usernum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Date1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Date1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Hours1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Hours1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Username1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Username1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TaskTitle1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TaskTitle1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ProjectName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ProjectName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUserNum3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedByUserNum3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedByUsername3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedByUsername3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileName3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileName3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectName3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectName3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskId3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskId3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Descr3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Descr3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1UserNum3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1UserNum3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Priority3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Priority3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1MustConfirm3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1MustConfirm3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Confirmed3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Confirmed3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedDate3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedDate3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ConfirmedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ConfirmedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1TaskType3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1TaskType3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateDue3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateDue3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ReminderFlag3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ReminderFlag3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Reminder3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Reminder3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Started3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Started3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateStarted3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateStarted3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1StartedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1StartedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Closed3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Closed3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateClosed3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateClosed3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ClosedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ClosedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1GlobalTask3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1GlobalTask3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ContactID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ContactID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Notes3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Notes3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProjectID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProjectID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Hours3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Hours3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1IsPublic3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1IsPublic3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateAssigned3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateAssigned3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1HoursProjected3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1HoursProjected3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr13 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr13 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr23 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr23 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr33 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr33 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Expr43 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Expr43 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1FontColor3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1FontColor3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1BackColor3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1BackColor3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CustStatus3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CustStatus3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AssignedToUsername3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AssignedToUsername3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ContactProfileName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ContactProfileName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AssignedByUserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1AssignedByUserNum = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AssignedByUsername = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1AssignedByUsername = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProfileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ProfileName = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProjectName = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ProjectName = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3TaskId = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1TaskId = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Descr = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3UserNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1UserNum = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Priority = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Priority = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3MustConfirm = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1MustConfirm = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Confirmed = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Confirmed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ConfirmedDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ConfirmedDate = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ConfirmedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ConfirmedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3TaskType = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1TaskType = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateCreated = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateChanged = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ChangedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateDue = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ReminderFlag = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ReminderFlag = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Reminder = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Reminder = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Started = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Started = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateStarted = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateStarted = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3StartedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1StartedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Closed = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Closed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateClosed = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateClosed = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ClosedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ClosedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3GlobalTask = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1GlobalTask = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ContactID = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ContactID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ProfileID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Notes = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ProjectID = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Hours = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Hours = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1IsPublic = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AssignedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1AssignedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateAssigned = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1DateAssigned = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3HoursProjected = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1HoursProjected = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Expr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Expr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Expr2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Expr3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Expr3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Expr4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1Expr4 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3FontColor = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1FontColor = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3BackColor = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1BackColor = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3CustStatus = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1CustStatus = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AssignedToUsername1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1AssignedToUsername1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ContactProfileName1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellDataRow1ContactProfileName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_ID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_ID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_TaskID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_TaskID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Usernum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Usernum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Date2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Date2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Hours2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Hours2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_Descr2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_Descr2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_DateCreated2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_DateCreated2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_DateChanged2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_DateChanged2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2TasksUserTime_ChangedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2TasksUserTime_ChangedBy2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Username2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Username2 = New Xceed.Grid.DataCell()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

    Friend WithEvents lstvColorLegend As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents dgTasks As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents celldataRowTemplate1AssignedByUserNum2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedByUsername2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProfileName2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProjectName2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1TaskId2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Descr2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1UserNum2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Priority2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1MustConfirm2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Confirmed2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ConfirmedDate2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ConfirmedBy2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1TaskType2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ChangedBy2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateDue2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ReminderFlag2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Reminder2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Started2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateStarted2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1StartedBy2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Closed2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateClosed2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ClosedBy2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1GlobalTask2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ContactID2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProfileID2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Notes2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProjectID2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Hours2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1IsPublic2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedBy2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateAssigned2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1HoursProjected2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr12 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr22 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr32 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr42 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1FontColor2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1BackColor2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1CustStatus2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedToUsername2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ContactProfileName As Xceed.Grid.DataCell
    Friend WithEvents DsTaskStartUp1 As dsTaskStartUp
    Private WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Private WithEvents cellColumnManagerRow1AssignedByUserNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedByUsername2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileName2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProjectName2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1TaskId2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Descr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1UserNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Priority2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1MustConfirm2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Confirmed2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ConfirmedDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ConfirmedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1TaskType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ChangedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateDue2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ReminderFlag2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Reminder2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Started2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateStarted2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1StartedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Closed2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateClosed2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ClosedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1GlobalTask2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ContactID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Notes2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProjectID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Hours2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1IsPublic2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateAssigned2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1HoursProjected2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr12 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr22 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr32 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr42 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1FontColor2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1BackColor2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CustStatus2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedToUsername2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ContactProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblTaskCount As System.Windows.Forms.Label
    Friend WithEvents lblTasksDisabledOverlay As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkShowTasksForDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cmdMyTasksRefresh As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dteMyTasksEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteMyTasksStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMyTasksLimitDateRange As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalTaskHours As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdTaskHoursRefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteTaskHoursEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteTaskHoursStartDate As System.Windows.Forms.DateTimePicker
    Private WithEvents dgTaskHours As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Private WithEvents celldataRowTemplate2TasksUserTime_ID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_TaskID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Usernum As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Date As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Hours As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Descr As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateCreated As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateChanged As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TasksUserTime_ChangedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2Username As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TaskTitle As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2ProjectName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2ContactProfileName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2ProfileName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate2TaskType As Xceed.Grid.DataCell
    Friend WithEvents DsTaskHours1 As dsTaskHours
    Private WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Private WithEvents cellColumnManagerRow2TasksUserTime_ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_TaskID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Usernum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Date As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Hours As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_ChangedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Username As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TaskTitle As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ProjectName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ContactProfileName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ProfileName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2TaskType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Private WithEvents dgAssociatedTasks As Xceed.Grid.GridControl
    Private WithEvents DataRow1 As Xceed.Grid.DataRow
    Private WithEvents DataCell1 As Xceed.Grid.DataCell
    Private WithEvents DataCell2 As Xceed.Grid.DataCell
    Private WithEvents DataCell3 As Xceed.Grid.DataCell
    Private WithEvents DataCell4 As Xceed.Grid.DataCell
    Private WithEvents DataCell5 As Xceed.Grid.DataCell
    Private WithEvents DataCell6 As Xceed.Grid.DataCell
    Private WithEvents DataCell7 As Xceed.Grid.DataCell
    Private WithEvents DataCell8 As Xceed.Grid.DataCell
    Private WithEvents DataCell9 As Xceed.Grid.DataCell
    Private WithEvents DataCell10 As Xceed.Grid.DataCell
    Private WithEvents DataCell11 As Xceed.Grid.DataCell
    Private WithEvents DataCell12 As Xceed.Grid.DataCell
    Private WithEvents DataCell13 As Xceed.Grid.DataCell
    Private WithEvents DataCell14 As Xceed.Grid.DataCell
    Private WithEvents DataCell15 As Xceed.Grid.DataCell
    Private WithEvents DataCell16 As Xceed.Grid.DataCell
    Private WithEvents DataCell17 As Xceed.Grid.DataCell
    Private WithEvents DataCell18 As Xceed.Grid.DataCell
    Private WithEvents DataCell19 As Xceed.Grid.DataCell
    Private WithEvents DataCell20 As Xceed.Grid.DataCell
    Private WithEvents DataCell21 As Xceed.Grid.DataCell
    Private WithEvents DataCell22 As Xceed.Grid.DataCell
    Private WithEvents DataCell23 As Xceed.Grid.DataCell
    Private WithEvents DataCell24 As Xceed.Grid.DataCell
    Private WithEvents DataCell25 As Xceed.Grid.DataCell
    Private WithEvents DataCell26 As Xceed.Grid.DataCell
    Private WithEvents DataCell27 As Xceed.Grid.DataCell
    Private WithEvents DataCell28 As Xceed.Grid.DataCell
    Private WithEvents DataCell29 As Xceed.Grid.DataCell
    Private WithEvents DataCell30 As Xceed.Grid.DataCell
    Private WithEvents DataCell31 As Xceed.Grid.DataCell
    Private WithEvents DataCell32 As Xceed.Grid.DataCell
    Private WithEvents DataCell33 As Xceed.Grid.DataCell
    Private WithEvents DataCell34 As Xceed.Grid.DataCell
    Private WithEvents DataCell35 As Xceed.Grid.DataCell
    Private WithEvents DataCell36 As Xceed.Grid.DataCell
    Private WithEvents DataCell37 As Xceed.Grid.DataCell
    Private WithEvents DataCell38 As Xceed.Grid.DataCell
    Private WithEvents DataCell39 As Xceed.Grid.DataCell
    Private WithEvents DataCell40 As Xceed.Grid.DataCell
    Private WithEvents DataCell41 As Xceed.Grid.DataCell
    Private WithEvents DataCell42 As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1AssignedToUsername As Xceed.Grid.DataCell
    Private WithEvents cellDataRow1ContactProfileName As Xceed.Grid.DataCell
    Friend WithEvents DsTaskStartUp2 As dsTaskStartUp
    Private WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Private WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Private WithEvents ColumnManagerCell1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell5 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell6 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell7 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell8 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell9 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell10 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell11 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell12 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell13 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell14 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell15 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell16 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell17 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell18 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell19 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell20 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell21 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell22 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell23 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell24 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell25 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell26 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell27 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell28 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell29 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell30 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell31 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell32 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell33 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell34 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell35 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell36 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell37 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell38 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell39 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell40 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell41 As Xceed.Grid.ColumnManagerCell
    Private WithEvents ColumnManagerCell42 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AssignedToUsername As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ContactProfileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents lnkUsersGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTaskLegend As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Private WithEvents celldataRowTemplate1AssignedByUserNum As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedByUsername As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProfileName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProjectName As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1TaskId As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1UserNum As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Priority As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1MustConfirm As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Confirmed As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ConfirmedDate As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ConfirmedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1TaskType As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateDue As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ReminderFlag As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Reminder As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Started As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateStarted As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1StartedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Closed As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateClosed As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ClosedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1GlobalTask As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ContactID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ProjectID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Hours As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1IsPublic As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedBy As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateAssigned As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1HoursProjected As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr1 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr2 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr3 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Expr4 As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1FontColor As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1BackColor As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1CustStatus As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1AssignedToUsername As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedByUserNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedByUsername As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProjectName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1TaskId As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1UserNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Priority As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1MustConfirm As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Confirmed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ConfirmedDate As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ConfirmedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1TaskType As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateDue As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ReminderFlag As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Reminder As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Started As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateStarted As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1StartedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Closed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateClosed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ClosedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1GlobalTask As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ContactID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProjectID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Hours As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1IsPublic As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateAssigned As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1HoursProjected As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Expr4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1FontColor As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1BackColor As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CustStatus As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AssignedToUsername As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lnkMangageDashboardReports As System.Windows.Forms.LinkLabel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daTaskStartUp As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daTaskHours As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Private WithEvents cellColumnManagerRow1AssignedByUserNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUserNum1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedByUsername1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUsername1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProfileName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileName1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProjectName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectName1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskId1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskId1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Descr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Descr1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1UserNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1UserNum1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Priority1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Priority1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1MustConfirm1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1MustConfirm1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Confirmed1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Confirmed1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedDate1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskType1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskType1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateCreated1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateChanged1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ChangedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateDue1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateDue1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ReminderFlag1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ReminderFlag1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Reminder1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Reminder1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Started1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Started1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateStarted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateStarted1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1StartedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1StartedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Closed1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Closed1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateClosed1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateClosed1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ClosedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ClosedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1GlobalTask1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1GlobalTask1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ContactID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ContactID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProfileID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Notes1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Notes1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProjectID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Hours1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Hours1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1IsPublic1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1IsPublic1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateAssigned1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateAssigned1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1HoursProjected1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1HoursProjected1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr11 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr11 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr21 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr21 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr31 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr31 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr41 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr41 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1FontColor1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1FontColor1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1BackColor1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1BackColor1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CustStatus1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1CustStatus1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedToUsername1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedToUsername1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_ID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_ID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_TaskID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_TaskID1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Usernum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Usernum1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Date1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Date1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Hours1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Hours1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Descr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Descr1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateCreated1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateChanged1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_ChangedBy1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2Username1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2Username1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TaskTitle1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TaskTitle1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2ProjectName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2ProjectName1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedByUserNum3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUserNum3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedByUsername3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedByUsername3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProfileName3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileName3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProjectName3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectName3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskId3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskId3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Descr3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Descr3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1UserNum3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1UserNum3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Priority3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Priority3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1MustConfirm3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1MustConfirm3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Confirmed3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Confirmed3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedDate3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedDate3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ConfirmedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ConfirmedBy3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1TaskType3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1TaskType3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateCreated3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateCreated3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateChanged3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateChanged3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ChangedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ChangedBy3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateDue3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateDue3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ReminderFlag3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ReminderFlag3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Reminder3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Reminder3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Started3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Started3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateStarted3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateStarted3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1StartedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1StartedBy3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Closed3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Closed3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateClosed3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateClosed3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ClosedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ClosedBy3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1GlobalTask3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1GlobalTask3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ContactID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ContactID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProfileID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProfileID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Notes3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Notes3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ProjectID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ProjectID3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Hours3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Hours3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1IsPublic3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1IsPublic3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedBy3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1DateAssigned3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1DateAssigned3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1HoursProjected3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1HoursProjected3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr13 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr13 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr23 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr23 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr33 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr33 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1Expr43 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1Expr43 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1FontColor3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1FontColor3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1BackColor3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1BackColor3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1CustStatus3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1CustStatus3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1AssignedToUsername3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1AssignedToUsername3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow1ContactProfileName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate1ContactProfileName1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3AssignedByUserNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1AssignedByUserNum As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3AssignedByUsername As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1AssignedByUsername As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProfileName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ProfileName As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProjectName As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ProjectName As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3TaskId As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1TaskId As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Descr As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3UserNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1UserNum As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Priority As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Priority As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3MustConfirm As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1MustConfirm As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Confirmed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Confirmed As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ConfirmedDate As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ConfirmedDate As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ConfirmedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ConfirmedBy As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3TaskType As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1TaskType As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateCreated As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateChanged As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ChangedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ChangedBy As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateDue As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateDue As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ReminderFlag As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ReminderFlag As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Reminder As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Reminder As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Started As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Started As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateStarted As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateStarted As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3StartedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1StartedBy As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Closed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Closed As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateClosed As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateClosed As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ClosedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ClosedBy As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3GlobalTask As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1GlobalTask As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ContactID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ContactID As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProfileID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ProfileID As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Notes As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Notes As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ProjectID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ProjectID As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Hours As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Hours As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3IsPublic As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1IsPublic As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3AssignedBy As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1AssignedBy As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3DateAssigned As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1DateAssigned As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3HoursProjected As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1HoursProjected As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Expr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Expr1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Expr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Expr2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Expr3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Expr3 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3Expr4 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1Expr4 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3FontColor As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1FontColor As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3BackColor As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1BackColor As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3CustStatus As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1CustStatus As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3AssignedToUsername1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1AssignedToUsername1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow3ContactProfileName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellDataRow1ContactProfileName1 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_ID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_ID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_TaskID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_TaskID2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Usernum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Usernum2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Date2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Date2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Hours2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Hours2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_Descr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_Descr2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateCreated2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_DateChanged2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2TasksUserTime_ChangedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2TasksUserTime_ChangedBy2 As Xceed.Grid.DataCell
    Private WithEvents cellColumnManagerRow2Username2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents celldataRowTemplate2Username2 As Xceed.Grid.DataCell
End Class
