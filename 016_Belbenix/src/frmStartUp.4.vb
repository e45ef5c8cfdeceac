' Drives a start-up dashboard form that loads the current user's open tasks, tasks linked to them
' by logged time or assignment, and their logged hours into Xceed grids. FormSetUp runs on load:
' it first fills a colour legend list view from the Settings and TaskType tables, then loads the
' task data, then picks grid columns and hides parts of the form based on license flags. As each
' row is added to the two task grids, FormatGridRow colours it using legend entries looked up by
' position and task type, so the legend must be filled before any task rows arrive. Context-menu
' handlers scan the task grid's selected rows and open the related task, project or profile in
' other forms.
Imports System.Data.SqlClient
Imports Xceed.Grid
Imports Belbenix.GlobalCode
Imports BelreNo
Imports SyvaLio
Imports System.ComponentModel
Partial Public Class frmStartUp
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the form can bind to this column manager
    ''' cell's events.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow3ContactProfileName4 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Filled once during FormSetUp from IG_WebUtilities.GetWebsiteRootFolder and kept for the life
    ''' of the form.
    ''' </summary>
    Private mstr_WebsiteRootFolder As String

    ''' <summary>
    ''' All start-up work lives in FormSetUp, so its own error handler covers every load step.
    ''' </summary>
    Private Sub frmStartUp_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        FormSetUp()

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As System.EventArgs)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Order matters here: GetTaskColors must run before GetTasks, because each row added to the
    ''' task grids is formatted from lstvColorLegend. Any exception from these steps, including ones
    ''' rethrown by GetTasks, is logged through IG_Error and then shown to the user, so the form
    ''' still opens.
    ''' </summary>
    Private Sub FormSetUp()

        Try

            'Context menus for grids must be added in code, since these controls were added to the form in code

            Me.dgTasks.ContextMenu = Me.ContextMenu1
            Me.dgTaskHours.ContextMenu = Me.ContextMenu2
            Me.dgAssociatedTasks.ContextMenu = Me.ContextMenu3

            ' Applies the shared form defaults before any data is loaded.
            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)

            Dim objBelbenixWebUtilities As New IG_WebUtilities
            mstr_WebsiteRootFolder = objBelbenixWebUtilities.GetWebsiteRootFolder

            ' Moves the task-hours start date back to the Sunday of the current week. With Sunday
            ' as the first day, DatePart returns 1 for Sunday through 7 for Saturday, so on a
            ' Wednesday it returns 4 and the date moves back 3 days.
            dteTaskHoursStartDate.Value = DateAdd(DateInterval.Day, -(DatePart(DateInterval.Weekday, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) - 1), Date.Now)

            ' Clearing this box before the first load means GetTasks adds no due-date filter on
            ' start-up.
            Me.chkMyTasksLimitDateRange.Checked = False

            ' Must run before GetTasks; FormatGridRow reads legend items 0 and 1 and the task type
            ' entries.
            GetTaskColors()

            ' Loads only when the first tab is selected; see GetTasks.
            GetTasks()

            'Set up the columns of the tasks grid
            Dim XceedGridDisplay As New XceedGridDisplay
            ' These names are passed to ShowListingDataColumns to choose the columns shown in
            ' dgTasks; the list order differs from the associated grid's list below only in where
            ' AssignedToUsername sits.
            Dim arrColumnNames As New ArrayList
            arrColumnNames.Add("TaskId")
            arrColumnNames.Add("Descr")
            arrColumnNames.Add("DateDue")
            arrColumnNames.Add("DateCreated")
            arrColumnNames.Add("ProfileName")
            arrColumnNames.Add("ProjectName")
            arrColumnNames.Add("AssignedByUsername")
            arrColumnNames.Add("TaskType")
            arrColumnNames.Add("Priority")
            arrColumnNames.Add("MustConfirm")
            arrColumnNames.Add("Confirmed")
            arrColumnNames.Add("Reminder")
            arrColumnNames.Add("CustStatus")
            arrColumnNames.Add("Notes")
            arrColumnNames.Add("ContactProfileName")
            arrColumnNames.Add("AssignedToUsername")
            XceedGridDisplay.ShowListingDataColumns(Me.dgTasks, arrColumnNames)


            ' The same column set for the associated tasks grid, with AssignedToUsername placed
            ' after AssignedByUsername.
            Dim arrasscolumnnames As New ArrayList
            arrasscolumnnames.Add("TaskId")
            arrasscolumnnames.Add("Descr")
            arrasscolumnnames.Add("DateDue")
            arrasscolumnnames.Add("DateCreated")
            arrasscolumnnames.Add("ProfileName")
            arrasscolumnnames.Add("ProjectName")
            arrasscolumnnames.Add("AssignedByUsername")
            arrasscolumnnames.Add("AssignedToUsername")
            arrasscolumnnames.Add("TaskType")
            arrasscolumnnames.Add("Priority")
            arrasscolumnnames.Add("MustConfirm")
            arrasscolumnnames.Add("Confirmed")
            arrasscolumnnames.Add("Reminder")
            arrasscolumnnames.Add("CustStatus")
            arrasscolumnnames.Add("Notes")
            arrasscolumnnames.Add("ContactProfileName")
            XceedGridDisplay.ShowListingDataColumns(Me.dgAssociatedTasks, arrasscolumnnames)

            Me.AddReportsToUsersDashBoard()

            ' Each license flag is checked on its own, so a user can lose the tasks area, the
            ' project columns and menus, or the dashboard tab independently.
            Dim licenseManager As New WC_ProductLicenseManager
            If licenseManager.HasSyvaTixCore Then
                ' When this flag is set, the tab page and the link that manages dashboard reports
                ' are both removed.
                TabControl1.TabPages.Remove(TabPage1)  'removes the syvatix tab page
                lnkMangageDashboardReports.Visible = False
            End If

            If Not licenseManager.HasTasks Then
                ' BringToFront puts the overlay label above the task controls before showing it.
                lblTasksDisabledOverlay.BringToFront()
                lblTasksDisabledOverlay.Visible = True
            End If

            ' Hides every project name column on the three grids plus the project menu items, so
            ' nothing is left pointing at project data.
            If Not licenseManager.HasProjects Then
                colProjectName.Visible = False
                Me.colProjectName2.Visible = False  'top take off ProjectName column of grid, and project column of datagrid
                Me.colProjectName3.Visible = False  'project column of data grid
                Me.MenuItem2.Visible = False
                Me.MenuItem6.Visible = False
                Me.colProjectName4.Visible = False  'project name column on associated tasks grid
            End If

        Catch ex As Exception

            ' Logs the failure with user, catalog, stack trace and inner exception details before
            ' showing the base exception text.
            Dim objError As New IG_Error

            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK)

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes both task datasets and then the hours grid; it does nothing unless the first tab
    ''' is selected. Errors are rethrown to the caller, so FormSetUp and menu handlers decide how
    ''' they are reported.
    ''' </summary>
    Public Sub GetTasks()

        Try

            If Me.TabControl1.SelectedIndex = 0 Then

                Dim objData As New IG_Data("")
                ' Both datasets are cleared before filling so a refresh replaces rows instead of
                ' adding to them.
                Me.DsTaskStartUp1.Clear()
                Me.DsTaskStartUp2.Clear()

                Dim strSQL As String
                Dim strOrder As String

                ' Unconfirmed tasks that must be confirmed sort first, then the earliest due date;
                ' the same ordering is used for both queries.
                strOrder = " Order By Tasks.MustConfirm DESC, Tasks.DateDue ASC"

                Dim strTaskDateWhere As String = ""
                Dim strTaskAssignedToWhere As String = ""

                If Me.chkMyTasksLimitDateRange.Checked Then

                    ' Round-tripping through ToShortDateString drops the time part, so the range
                    ' starts at midnight.
                    Dim dteStartDate As Date = CDate(Me.dteMyTasksStartDate.Value.ToShortDateString)
                    Dim dteEndDate As DateTime = CDate(Me.dteMyTasksEndDate.Value.ToShortDateString)

                    ' The end bound is one day after the chosen end date, so tasks due any time on
                    ' the end date are included; picking the 3rd to the 5th gives a range from
                    ' midnight on the 3rd to midnight on the 6th.
                    strTaskDateWhere = " AND Tasks.DateDue BETWEEN '" & dteStartDate.ToString & "' AND '" & dteEndDate.AddDays(1).ToString & "'"

                End If

                ' With the department box checked, tasks for every user in the current user's
                ' department are included instead of only the current user's own tasks.
                If Me.chkShowTasksForDepartment.Checked Then
                    strTaskAssignedToWhere = " AND Tasks.UserNum in (Select UsersDepartment.UserNum From Users UsersDepartment Where UsersDepartment.DepartmentID = " & WC_ApplicationManager.ApplicationInstance.WC_DepartmentID & ")"
                Else
                    strTaskAssignedToWhere = " AND Tasks.UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum
                End If

                ' Returns open, actionable tasks where the user (or department) is assigned and
                ' the reminder is before tomorrow, global tasks with a reminder before tomorrow,
                ' or assigned tasks still waiting for confirmation. The optional date filter is
                ' added after this grouped condition.
                strSQL = "Select Tasks.*, TaskType.*, Users.UserNum as AssignedByUserNum, Users.Username as AssignedByUsername, " & _
                                "UserAssignedTo.Username as AssignedToUsername, Profile.ASF as ProfileName, Profile.CustStatus, Project.ProjectName, " & _
                                "Profile2.ASF as ContactProfileName From tasks Left Outer Join TaskType on Tasks.TaskType = TaskType.TaskType " & _
                                "Left Outer Join Users on Tasks.AssignedBy = Users.UserNum Left Outer Join Profile on Tasks.ProfileID = Profile.ProfileID " & _
                                "Left Outer Join Project On Tasks.ProjectID = Project.ProjectID  Left Outer Join Profile as Profile2 on Tasks.ContactProfileID = Profile2.ProfileID " & _
                                "Left Outer Join Users UserAssignedTo on Tasks.UserNum = UserAssignedTo.UserNum " & _
                                "Where Tasks.NoAction = 0 AND ((Tasks.Closed = 0 " & strTaskAssignedToWhere & " And Tasks.Reminder < '" & Date.Today.AddDays(1).ToShortDateString & "') " & _
                                "or (Tasks.Closed = 0 And Tasks.GlobalTask = 1 And Tasks.Reminder < '" & Date.Today.AddDays(1).ToShortDateString & "') OR (Tasks.Closed = 0 " & strTaskAssignedToWhere & " AND Tasks.MustConfirm = 1 AND Tasks.Confirmed = 0)) " & strTaskDateWhere & strOrder

                ' The adapter fills the first table of the dataset that feeds the main task grid;
                ' each added row then passes through FormatGridRow.
                objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsTaskStartUp1.Tables(0))

                'Fill the second datagrid.  Only show tasks associated to current user by timesheet or by assigngby

                strSQL = "Select Tasks.*, TaskType.*, Users.UserNum as AssignedToUserNum, Users.Username as AssignedToUsername, Users2.UserNum as AssignedByUserNum, Users2.Username as AssignedByUsername, Profile.ASF as ProfileName, Profile.CustStatus, Project.ProjectName, " & _
                        "Profile2.ASF as ContactProfileName From tasks Left Outer Join TaskType on Tasks.TaskType = TaskType.TaskType " & _
                        "Left Outer Join Users on Tasks.UserNum = Users.UserNum Left Outer Join Users as Users2 on Tasks.AssignedBy = Users2.UserNum Left Outer Join Profile on Tasks.ProfileID = Profile.ProfileID " & _
                        "Left Outer Join Project On Tasks.ProjectID = Project.ProjectID Left Outer Join Profile as Profile2 on Tasks.ContactProfileID = Profile2.ProfileID " & _
                        "Where Tasks.NoAction = 0 AND (Tasks.Closed = 0 AND Tasks.UserNum <> " & WC_ApplicationManager.ApplicationInstance.WC_UserNum & " " & _
                        "AND ISNULL((Select Count(*) From TasksUserTime Where TasksUserTime.TaskID = Tasks.TaskID And TasksUserTime.UserNum =  " & WC_ApplicationManager.ApplicationInstance.WC_UserNum & "), 0) > 0) OR (Tasks.Closed = 0 " & _
                        "AND Tasks.UserNum <> " & WC_ApplicationManager.ApplicationInstance.WC_UserNum & " AND Tasks.AssignedBy = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum & ")" & strOrder

                ' Fills the associated tasks dataset: open tasks assigned to someone else where
                ' the current user has logged time entries, or that the current user assigned.
                objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsTaskStartUp2.Tables(0))

                objData.Dispose()

                ' The count shown reflects only the main task list, not the associated tasks.
                Me.lblTaskCount.Text = "Task Count: " & Me.DsTaskStartUp1.Tables(0).Rows.Count.ToString

                ' Hours are reloaded with every task refresh so both tabs stay in step.
                GetTaskHours()

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Loads the current user's time entries between the two hour date pickers and writes their sum
    ''' to the total box. Errors are rethrown to the caller.
    ''' </summary>
    Private Sub GetTaskHours()

        Try

            Me.DsTaskHours1.Clear()

            Dim objData As New IG_Data("")

            ' Each TasksUserTime column is aliased with a prefix so it cannot clash with joined
            ' columns. The end bound uses a strict less-than against the day after the end date,
            ' so entries from the whole end date are counted.
            Dim strSQL As String = "SELECT TasksUserTime.ID AS TasksUserTime_ID, TasksUserTime.TaskID AS TasksUserTime_TaskID, TasksUserTime.Usernum AS TasksUserTime_Usernum, " & _
                        "TasksUserTime.Date AS TasksUserTime_Date, TasksUserTime.Hours AS TasksUserTime_Hours, TasksUserTime.Descr AS TasksUserTime_Descr, " & _
                        "TasksUserTime.DateCreated AS TasksUserTime_DateCreated, TasksUserTime.DateChanged AS TasksUserTime_DateChanged, " & _
                        "TasksUserTime.ChangedBy AS TasksUserTime_ChangedBy, ISNULL(Users.Username, '') as Username, ISNULL(Tasks.Descr, '') as TaskTitle, " & _
                        "ISNULL(Task_View.Project_ProjectName, '') as ProjectName, Profile2.ASF as ContactProfileName, Profile.ASF as ProfileName, ISNULL(Tasks.TaskType, '') as TaskType " & _
                        "From TasksUserTime Left Outer Join Users on TasksUserTime.UserNum = Users.UserNum " & _
                        "Left Outer Join Tasks On Tasks.TaskID = TasksUserTime.TaskID Left Outer Join Task_View on Task_View.Tasks_TaskId = TasksUserTime.TaskID " & _
                        "Left Outer Join Profile on Tasks.ProfileID = Profile.ProfileID " & _
                        "Left Outer Join Profile As Profile2 on Tasks.ContactProfileID = Profile2.ProfileID " & _
                        "WHERE TasksUserTime.Date >= '" & Me.dteTaskHoursStartDate.Value.ToShortDateString & "' AND TasksUserTime.Date < '" & Me.dteTaskHoursEndDate.Value.AddDays(1).ToShortDateString & _
                        "' And TasksUserTime.UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString & " Order By TasksUserTime.Date ASC "

            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsTaskHours1.Tables(0))

            objData.Dispose()

            Dim Row As Xceed.Grid.DataRow
            Dim dblHours As Double = 0.0

            ' The total is read back from the grid rows, so it depends on dgTaskHours already
            ' showing the rows just loaded; 1.5 and 2.25 hours give "3.75".
            For Each Row In Me.dgTaskHours.DataRows
                dblHours += CType(Row.Cells.Item("TasksUserTime_Hours").Value, Double)
            Next

            ' Always shown with two decimals, so an empty range shows "0.00".
            Me.txtTotalTaskHours.Text = dblHours.ToString("0.00")

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' The wait cursor covers the time taken to open each selected task.
    ''' </summary>
    Private Sub cmdViewTasks_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor

        GetSelectedTasks()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Colours one task row as it is added. The whole row first takes its task type's legend
    ''' colours; then the description and due date cells are overridden for unconfirmed and overdue
    ''' tasks. Errors are logged and shown but not rethrown, so a row that fails still appears.
    ''' </summary>
    Private Sub FormatGridRow(ByVal Row As Xceed.Grid.DataRow)

        Try

            With Row
                ' Matches the row's TaskType against the first sub-item text of every legend
                ' entry; the last matching entry wins.
                For Each item As ListViewItem In Me.lstvColorLegend.Items
                    If item.SubItems(0).Text = .Cells("TaskType").Value.ToString Then
                        .BackColor = item.SubItems(1).BackColor
                        .ForeColor = item.SubItems(1).ForeColor
                    End If
                Next

                'Color the description cell if the task needs to be confirmed
                If CType(.Cells("MustConfirm").Value, Boolean) And Not CType(.Cells("Confirmed").Value, Boolean) Then
                    ' Legend item 1 is the must-confirm entry, because GetTaskColors adds the
                    ' overdue item and then the confirm item for each Settings row.
                    .Cells("Descr").BackColor = lstvColorLegend.Items(1).SubItems(1).BackColor
                    .Cells("Descr").ForeColor = lstvColorLegend.Items(1).SubItems(1).ForeColor
                End If

                'Color the due date cell if the task is due
                If CType(.Cells("DateDue").Value, Date) < Date.Today.AddDays(1) Then
                    ' Legend item 0 holds the overdue colours; anything due before tomorrow,
                    ' including today, counts.
                    .Cells("DateDue").BackColor = lstvColorLegend.Items(0).SubItems(1).BackColor
                    .Cells("DateDue").ForeColor = lstvColorLegend.Items(0).SubItems(1).ForeColor
                End If

                'For this database, tasks that have not been started get additional coloring
                If WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim = "WELRANO" Then
                    ' For one specific catalog only, the user's department is looked up with a
                    ' query for every row added, and unstarted tasks are shown in red for that
                    ' department; this path needs a Started column in the row.
                    Dim objData As New IG_Data("")
                    Dim intDeptID As Integer = CInt(objData.ExecuteScalarCommand("Select DepartmentID From Users Where UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                    objData.Dispose()

                    If intDeptID = 1 Then    '1 is the department ID
                        If Not CType(.Cells("Started").Value, Boolean) Then
                            .BackColor = Color.Red
                            .ForeColor = Color.White
                        End If
                    End If
                End If

            End With

        Catch ex As Exception

            ' Errors are recorded with the same fields as FormSetUp, then the message is shown
            ' with an error icon.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                If Not ex.InnerException Is Nothing Then
                    objError.InnerException = ex.InnerException.ToString
                End If
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Both task grids share the same row colouring, hooked into their row-adding events.
    ''' </summary>
    Private Sub dgAssociatedTasks_AddingDataRow(sender As Object, e As AddingDataRowEventArgs) Handles dgAssociatedTasks.AddingDataRow
        FormatGridRow(e.DataRow)
    End Sub

    Private Sub dgTasks_AddingDataRow(sender As Object, e As AddingDataRowEventArgs) Handles dgTasks.AddingDataRow
        FormatGridRow(e.DataRow)
    End Sub

    ''' <summary>
    ''' Builds the colour legend. For each Settings row it adds an overdue item and a must-confirm
    ''' item, in that order, then one item per task type sorted by name; FormatGridRow depends on
    ''' that order. Any error is rethrown with a message about task row colours.
    ''' </summary>
    Public Sub GetTaskColors()

        'This loads values for the task color legend and also gets task type colors

        Dim TaskColorItem As ListViewItem
        Dim ConfirmColorItem As ListViewItem
        Try

            ' Reuses the form's SqlCommand1 and SqlConnection1; the connection is opened and
            ' closed around each reader.
            SqlCommand1.CommandText = "Select * From Settings"
            SqlConnection1.Open()
            Dim objDataReader As SqlDataReader = SqlCommand1.ExecuteReader

            Do While objDataReader.Read

                TaskColorItem = New ListViewItem
                ConfirmColorItem = New ListViewItem
                ' Turning off the item style lets each sub-item keep its own fore and back
                ' colours, which is how the swatch shows.
                TaskColorItem.UseItemStyleForSubItems = False
                ConfirmColorItem.UseItemStyleForSubItems = False

                Dim objSubColor1 As New ListViewItem.ListViewSubItem
                Dim objSubColor2 As New ListViewItem.ListViewSubItem
                Dim objSubColor3 As New ListViewItem.ListViewSubItem
                Dim objSubColor4 As New ListViewItem.ListViewSubItem

                TaskColorItem.SubItems.Add(objSubColor1)
                TaskColorItem.SubItems.Add(objSubColor2)
                ConfirmColorItem.SubItems.Add(objSubColor3)
                ConfirmColorItem.SubItems.Add(objSubColor4)

                TaskColorItem.SubItems(0).Text = "Task Overdue"
                TaskColorItem.SubItems(1).Text = "-"
                ' Sub-item 0 holds the label text and sub-item 1 holds a "-" swatch in the
                ' configured colours; FromHtml parses the stored colour strings.
                TaskColorItem.SubItems(1).ForeColor = ColorTranslator.FromHtml(objDataReader.Item("TaskOverDueFontColor").ToString)
                TaskColorItem.SubItems(1).BackColor = ColorTranslator.FromHtml(objDataReader.Item("TaskOverDueBackColor").ToString)

                ConfirmColorItem.SubItems(0).Text = "Task Must Be Confirmed"
                ConfirmColorItem.SubItems(1).Text = "-"
                ConfirmColorItem.SubItems(1).ForeColor = ColorTranslator.FromHtml(objDataReader.Item("TaskMustConfirmFontColor").ToString)
                ConfirmColorItem.SubItems(1).BackColor = ColorTranslator.FromHtml(objDataReader.Item("TaskMustConfirmBackColor").ToString)

                Me.lstvColorLegend.Items.Add(TaskColorItem)
                Me.lstvColorLegend.Items.Add(ConfirmColorItem)

            Loop

            SqlConnection1.Close()

            'Fill Task Type data
            SqlCommand1.CommandText = "Select * From TaskType Order BY TaskType ASC"
            SqlConnection1.Open()
            Dim objDataReader2 As SqlDataReader = SqlCommand1.ExecuteReader
            Do While objDataReader2.Read
                Dim TaskColorItem2 As New ListViewItem
                TaskColorItem2.UseItemStyleForSubItems = False

                Dim objSubColor1 As New ListViewItem.ListViewSubItem
                Dim objSubColor2 As New ListViewItem.ListViewSubItem

                TaskColorItem2.SubItems.Add(objSubColor1)
                TaskColorItem2.SubItems.Add(objSubColor2)


                ' The task type name goes in sub-item 0, which FormatGridRow matches against each
                ' row's TaskType value.
                TaskColorItem2.SubItems(0).Text = objDataReader2.Item("TaskType").ToString
                TaskColorItem2.SubItems(1).Text = "-"
                ' A stored value of "Default" leaves that colour at the list view's default
                ' instead of parsing it.
                If objDataReader2.Item("FontColor").ToString <> "Default" Then
                    TaskColorItem2.SubItems(1).ForeColor = ColorTranslator.FromHtml(objDataReader2.Item("FontColor").ToString)
                End If
                If objDataReader2.Item("BackColor").ToString <> "Default" Then
                    TaskColorItem2.SubItems(1).BackColor = ColorTranslator.FromHtml(objDataReader2.Item("BackColor").ToString)
                End If
                Me.lstvColorLegend.Items.Add(TaskColorItem2)
                TaskColorItem2 = Nothing
                objSubColor1 = Nothing
                objSubColor2 = Nothing
            Loop
            SqlConnection1.Close()

        Catch ex As Exception

            ' The original exception is not kept as an inner exception, only its message.
            Throw New System.Exception("Error trying to format task row colors.  " & ex.Message)

        Finally
            ' Ensures the shared connection is closed when a read fails part way through.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens each selected row of the main task grid through IG_Task, one call per selected task.
    ''' It returns at once, resetting the cursor, when no data rows are selected.
    ''' </summary>
    Private Sub GetSelectedTasks()

        Try

            If Me.DataGridHasSelectedRows = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intCount As Integer = 0
            Dim intMaxCount As Integer = 0
            Dim strTaskType As String = ""

            Dim task As New IG_Task

            ' Walks every data row by index and checks its selection flag, so rows are opened in
            ' grid order rather than selection order.
            While intCount <= dgTasks.DataRows.Count - 1

                If CType(dgTasks.DataRows(intCount), DataRow).IsSelected Then

                    'Get task ID of selected task
                    task.AddTaskToTaskMainForm(CType(CType(dgTasks.DataRows(intCount), DataRow).Cells("TaskId").Value, Integer), True)

                End If
                intCount = intCount + 1
            End While

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Context menu entry that opens the selected tasks, with a wait cursor.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor

        GetSelectedTasks()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the project of the selected task. If several selected rows have projects, the last one
    ''' in grid order wins; for example rows with project IDs 7 and then 0 give 7.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' With nothing selected the cursor is reset here, because the reset at the end is
            ' skipped by Exit Sub.
            If Me.DataGridHasSelectedRows = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intCount As Integer = 0
            Dim intProjectID As Integer = 0

            While intCount <= dgTasks.DataRows.Count - 1
                ' An empty or "0" ProjectID counts as no project, so such rows leave the current
                ' value unchanged.
                If CType(dgTasks.DataRows(intCount), DataRow).IsSelected Then
                    'Get project ID of selected task
                    If Not CType(dgTasks.DataRows(intCount), DataRow).Cells("ProjectID").Value.ToString = "" And Not CType(dgTasks.DataRows(intCount), DataRow).Cells("ProjectID").Value.ToString = "0" Then
                        intProjectID = CType(CType(dgTasks.DataRows(intCount), DataRow).Cells("ProjectID").Value, Integer)
                    End If
                End If
                intCount = intCount + 1
            End While

            If intProjectID <> 0 Then

                Dim frmProjectMain As New frmProjectMain
                ' The project form is told which project to show through its SQL text box, then
                ' opened maximized in the same MDI parent.
                frmProjectMain.txtSQLText.Text = "Select * From Project Where ProjectID = " & intProjectID.ToString
                frmProjectMain.MdiParent = Me.MdiParent
                frmProjectMain.WindowState = FormWindowState.Maximized
                frmProjectMain.ShowInSelvaTix()

            Else

                MessageBox.Show("There is no Project associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception

            Throw ex

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the profile of the selected task, using the same last-selected-row-wins rule as the
    ''' project menu.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            If Me.DataGridHasSelectedRows = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intCount As Integer = 0
            Dim intProfileID As Integer = 0

            While intCount <= dgTasks.DataRows.Count - 1
                If CType(dgTasks.DataRows(intCount), DataRow).IsSelected Then
                    'Get profile ID of selected task
                    If Not CType(dgTasks.DataRows(intCount), DataRow).Cells("ProfileID").Value.ToString = "" And Not CType(dgTasks.DataRows(intCount), DataRow).Cells("ProfileID").Value.ToString = "0" Then
                        intProfileID = CType(CType(dgTasks.DataRows(intCount), DataRow).Cells("ProfileID").Value, Integer)
                    End If
                End If
                intCount = intCount + 1
            End While

            ' An ID of 0 means no selected row had a profile, empty or "0" values being skipped.
            If intProfileID <> 0 Then

                Dim objProfile As New IG_Profile
                objProfile.AddProfileToProfileMainForm(intProfileID, True, -1)
                objProfile = Nothing

            Else

                MessageBox.Show("There is no Profile associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception

            Throw ex

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens a blank task entry form maximized in the same MDI parent.
    ''' </summary>
    Private Sub cmdNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Dim frmTasksInsert As New frmTasksInsert
        frmTasksInsert.MdiParent = Me.MdiParent
        frmTasksInsert.WindowState = FormWindowState.Maximized
        frmTasksInsert.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True only when the main task grid's selection holds at least one data row.
    ''' </summary>
    Public Function DataGridHasSelectedRows() As Boolean
        Try
            Dim intSelectedRowsCount As Integer = 0

            Dim row As Row

            For Each row In dgTasks.SelectedRows
                ' The selection can include other kinds of Row, so only DataRow entries are
                ' counted.
                If TypeOf row Is DataRow Then intSelectedRowsCount += 1
            Next

            If intSelectedRowsCount > 0 Then Return True

            Return False

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Refresh menu entry; like every GetTasks call, it reloads nothing unless the first tab is
    ''' selected.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        GetTasks()
    End Sub

    Private Sub lnkUsersGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUsersGroup.LinkClicked

        Try

            ' Opens the help page with the system's default handler for web addresses.
            Process.Start("http://help.vendor.example/default.asp?id=820&SID=&Lang=1")

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

End Class
