' Lists one profile's tasks in a grid, limited to a due-date window, and runs context-menu actions
' on the selected rows. On load, GetSetup applies the form defaults, picks the visible columns and
' fills the grid through GetData. It then disables menu items or hides columns according to the
' product version, the license and the user's role security. GetData is the single routine that
' reloads the dataset and the open-task count, so the actions that change tasks call it
' afterwards. ProfileID should be set before the form loads, because the query filters on it and
' otherwise uses 0.
Imports BelreNo

Public Class frmProfilesMainTasks
    ''' <summary>
    ''' GetData reads this value straight into its WHERE clause, so a new ProfileID only changes the
    ''' grid on the next GetData call.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' Any failure during setup, including the first query, is logged with the user, the database,
    ''' the stack trace and the form name, then shown to the user. The form stays open.
    ''' </summary>
    Private Sub frmProfilesMainTasks_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            GetSetup()
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                ig_error.InnerException = ex.InnerException.ToString
            End If

            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub GetSetup()
        'NEW Tasks Grid
        dgTasks.ContextMenu = mnuTasks
        ' The first query covers due dates from 90 days ago up to whatever the end-date picker
        ' already holds.
        dteTaskStartDate.Value = Date.Now.AddDays(-90)

        Dim form_setup As New FormSetUp
        form_setup.ApplyDefaults(Me)

        'Initialize visible fields for Tasks
        Dim xigrid As New XceedGridDisplay
        ' These names match columns returned by the GetData query. GetData applies the same list
        ' again after every reload.
        Dim taskcolumns As New ArrayList
        taskcolumns.Add("TaskType")
        taskcolumns.Add("Descr")
        taskcolumns.Add("Notes")
        taskcolumns.Add("Priority")
        taskcolumns.Add("MustConfirm")
        taskcolumns.Add("TaskId")
        taskcolumns.Add("Confirmed")
        taskcolumns.Add("ConfirmedDate")
        taskcolumns.Add("DateDue")
        taskcolumns.Add("ReminderFlag")
        taskcolumns.Add("Reminder")
        taskcolumns.Add("Started")
        taskcolumns.Add("DateStarted")
        taskcolumns.Add("Closed")
        taskcolumns.Add("DateClosed")
        taskcolumns.Add("GlobalTask")
        taskcolumns.Add("ProfileID")
        taskcolumns.Add("ProfileName")
        taskcolumns.Add("ProjectID")
        taskcolumns.Add("ProjectName")
        taskcolumns.Add("Hours")
        taskcolumns.Add("IsPublic")
        taskcolumns.Add("DateAssigned")
        taskcolumns.Add("HoursProjected")
        taskcolumns.Add("NotifyWhenComplete")
        taskcolumns.Add("Budget")
        taskcolumns.Add("Actual")
        taskcolumns.Add("AssignedToUsernum")
        taskcolumns.Add("AssignedToUsername")
        taskcolumns.Add("AssignedByUsernum")
        taskcolumns.Add("AssignedByUsername")
        taskcolumns.Add("CreateContactOnClose")
        taskcolumns.Add("PublicNotes")
        taskcolumns.Add("URL")
        taskcolumns.Add("OriginalDateDue")
        taskcolumns.Add("EstimatedStartDate")
        taskcolumns.Add("DaysDueFromParentTaskClosed")
        taskcolumns.Add("Milestone")
        taskcolumns.Add("ParentTaskID")
        taskcolumns.Add("FirstResponse")
        taskcolumns.Add("InitialRequest")
        taskcolumns.Add("ClosedSurveyResponse")
        taskcolumns.Add("ClosedSurveyResponseDate")
        taskcolumns.Add("SalesID")
        taskcolumns.Add("TaskIsError")
        taskcolumns.Add("PhoneCall")
        taskcolumns.Add("DidNotRespond")
        taskcolumns.Add("FirstTimeResolution")
        taskcolumns.Add("HowTo")
        taskcolumns.Add("Technical")
        taskcolumns.Add("ContactProfileName")
        taskcolumns.Add("PercentComplete")
        xigrid.ShowListingDataColumns(dgTasks, taskcolumns)
        ' Data loads before the version, security and license checks. If the query throws, control
        ' jumps to the Load handler's catch block and none of those checks run.
        GetData()

        Dim ig_version As New IG_Version
        ' In the standard version, the add-task, view-task and add-hours menu items are disabled
        ' whatever the user's security allows.
        If ig_version.IsStandardVersion Then
            MenuItem49.Enabled = False
            MenuItem50.Enabled = False
            MenuItem63.Enabled = False
        End If

        ' View-only security can then disable every item in mnuTasks, including the ones left
        ' enabled above.
        SetTasksTabSecurity()

        Dim prdct_lic_mgr As New WC_ProductLicenseManager
        ' Without the tasks license, the overlay label covers the grid, but the rows are still
        ' loaded underneath it.
        If prdct_lic_mgr.HasTasks = False Then
            lblTasksDisabledOverlay.Visible = True
            lblTasksDisabledOverlay.BringToFront()
        End If

        If prdct_lic_mgr.HasProjects = False Then
            colProjectID.Visible = False
            colProjectName.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Reloads the Tasks table for the current profile and date range, recounts open tasks and
    ''' reapplies the hyperlinks and the visible columns. Every refresh path goes through here.
    ''' </summary>
    Public Sub GetData()
        Try
            ' Clearing first stops a reload from keeping rows from an earlier date range or
            ' another profile.
            DsTaskSelector1.Tables("Tasks").Clear()
            Dim data As New IG_Data("")
            ' Left joins keep tasks whose type, users, profile, project or contact profile are
            ' missing; those joined columns come back null. Dates use the invariant yyyyMMdd
            ' format so the text does not depend on the local culture. The upper bound is the day
            ' after the end date, compared with less-than. For example, an end date D gives
            ' DateDue < D+1 at midnight, so tasks due at any time on D are included.
            Dim sql As String = "Select Tasks.*, TaskType.*, Users1.UserNum as AssignedByUserNum, Users1.Username as AssignedByUsername, Users2.UserNum as AssignedToUserNum, Users2.Username as AssignedToUsername, Profile.ASF as ProfileName, Project.ProjectName, Profile2.ASF as ContactProfileName From Tasks LEFT OUTER JOIN TaskType ON Tasks.TaskType = TaskType.TaskType LEFT OUTER JOIN Users Users1 ON Tasks.AssignedBy = Users1.UserNum LEFT OUTER JOIN Users Users2 On Tasks.UserNum = Users2.UserNum LEFT OUTER JOIN Profile ON Tasks.ProfileID = Profile.ProfileId LEFT OUTER JOIN Project ON Tasks.ProjectID = Project.ProjectID Left Outer Join Profile as Profile2 on Tasks.ContactProfileID = Profile2.ProfileID" _
            & " WHERE Tasks.ProfileID = " & mint_ProfileID.ToString() _
            & " AND Tasks.DateDue >= '" & dteTaskStartDate.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) _
            & "' AND Tasks.DateDue < '" & dteTaskEndDate.Value.AddDays(1).ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) _
            & "' Order By DateDue DESC"
            Dim sqlda As SqlClient.SqlDataAdapter = data.GetDataAdapter(sql, Nothing, Nothing, CommandType.Text, Nothing)
            Dim RowCount As Integer = 0
            Dim dr As DataRow
            sqlda.Fill(DsTaskSelector1, "Tasks")

            ' Counts rows whose Closed flag is false. For example, 12 loaded rows with 3 closed
            ' show 9. The count covers only the current date window, and every row needs a
            ' non-null Closed value for CBool to convert.
            For Each dr In DsTaskSelector1.Tables("Tasks").Rows
                If Not CBool(dr("Closed")) Then
                    RowCount += 1
                End If
            Next

            txtOpenTasks.Text = RowCount.ToString
            ' The dataset is already filled at this point, so the data object is no longer needed.
            data.Dispose()

            Dim wig As IG_DataGridUtilities = New IG_DataGridUtilities
            ' Hyperlink handling is reapplied after each fill, so it covers the freshly loaded
            ' rows.
            wig.AddEmailAndURLHyperlinks(Me.dgTasks, Me)

            'Initialize visible fields for Tasks
            Dim xigrid As New XceedGridDisplay
            Dim taskcolumns As New ArrayList
            taskcolumns.Add("TaskType")
            taskcolumns.Add("Descr")
            taskcolumns.Add("Notes")
            taskcolumns.Add("Priority")
            taskcolumns.Add("MustConfirm")
            taskcolumns.Add("TaskId")
            taskcolumns.Add("Confirmed")
            taskcolumns.Add("ConfirmedDate")
            taskcolumns.Add("DateDue")
            taskcolumns.Add("ReminderFlag")
            taskcolumns.Add("Reminder")
            taskcolumns.Add("Started")
            taskcolumns.Add("DateStarted")
            taskcolumns.Add("Closed")
            taskcolumns.Add("DateClosed")
            taskcolumns.Add("GlobalTask")
            taskcolumns.Add("ProfileID")
            taskcolumns.Add("ProfileName")
            taskcolumns.Add("ProjectID")
            taskcolumns.Add("ProjectName")
            taskcolumns.Add("Hours")
            taskcolumns.Add("IsPublic")
            taskcolumns.Add("DateAssigned")
            taskcolumns.Add("HoursProjected")
            taskcolumns.Add("NotifyWhenComplete")
            taskcolumns.Add("Budget")
            taskcolumns.Add("Actual")
            taskcolumns.Add("AssignedToUsernum")
            taskcolumns.Add("AssignedToUsername")
            taskcolumns.Add("AssignedByUsernum")
            taskcolumns.Add("AssignedByUsername")
            taskcolumns.Add("CreateContactOnClose")
            taskcolumns.Add("PublicNotes")
            taskcolumns.Add("URL")
            taskcolumns.Add("OriginalDateDue")
            taskcolumns.Add("EstimatedStartDate")
            taskcolumns.Add("DaysDueFromParentTaskClosed")
            taskcolumns.Add("Milestone")
            taskcolumns.Add("ParentTaskID")
            taskcolumns.Add("FirstResponse")
            taskcolumns.Add("InitialRequest")
            taskcolumns.Add("ClosedSurveyResponse")
            taskcolumns.Add("ClosedSurveyResponseDate")
            taskcolumns.Add("SalesID")
            taskcolumns.Add("TaskIsError")
            taskcolumns.Add("PhoneCall")
            taskcolumns.Add("DidNotRespond")
            taskcolumns.Add("FirstTimeResolution")
            taskcolumns.Add("HowTo")
            taskcolumns.Add("Technical")
            taskcolumns.Add("ContactProfileName")
            taskcolumns.Add("PercentComplete")
            xigrid.ShowListingDataColumns(dgTasks, taskcolumns)
        Catch ex As Exception
            ' Errors go back to the caller, which decides how to report them.
            Throw ex
        End Try
    End Sub

    Private Sub cmdExcelTasks_Click(sender As Object, e As EventArgs) Handles cmdExcelTasks.Click
        Dim export As New IG_ExcelExport
        ' Exports the rows from the last GetData call; the database is not queried again.
        export.CreateExcelFile(DsTaskSelector1, "Tasks")
        export = Nothing
    End Sub

    Private Sub MenuItem49_Click(sender As Object, e As EventArgs) Handles MenuItem49.Click
        Me.Cursor = Cursors.WaitCursor
        'Code to add new task with this profile selected

        Dim f_tasks_insert As New frmTasksInsert
        f_tasks_insert.WindowState = FormWindowState.Maximized
        ' The new form takes the MDI parent of the open frmProfilesMain, so that form has to be
        ' open for this to work.
        f_tasks_insert.MdiParent = CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProfilesMain"), frmProfilesMain).MdiParent
        ' The insert form starts with this profile already in its list of profile IDs.
        f_tasks_insert.alProfileIDs.Add(mint_ProfileID)
        f_tasks_insert.ShowInSelvaTix()
        ' No reload happens here, so a newly added task shows in the grid only after a refresh.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem50_Click(sender As Object, e As EventArgs) Handles MenuItem50.Click
        ' VIEW TASKS
        Me.Cursor = Cursors.WaitCursor
        Dim ig_task As New IG_Task
        ' Each selected row's TaskId is converted to Integer and handed to the task main form, one
        ' call per row.
        For Each c As Xceed.Grid.DataRow In dgTasks.DataRows
            If c.IsSelected Then
                ig_task.AddTaskToTaskMainForm(CInt(c.Cells("TaskId").Value), True)
            End If
        Next
        ig_task = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem63_Click(sender As Object, e As EventArgs) Handles MenuItem63.Click
        ' ADD TASK HOURS TO SELECTED TASK
        Try
            ' Opens one modal hours dialog per selected row, in grid order. An exception stops the
            ' loop, so any remaining selected rows are skipped.
            For Each row_grid As Xceed.Grid.DataRow In dgTasks.DataRows
                If row_grid.IsSelected = True Then
                    Dim task_time As New frmTaskUserTime
                    task_time.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                    task_time.TaskID = CInt(row_grid.Cells("TaskId").Value)
                    task_time.ShowDialog()
                    ' The dialog is closed explicitly after ShowDialog returns. The grid is not
                    ' reloaded afterwards.
                    task_time.Close()
                End If
            Next
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                ig_error.InnerException = ex.InnerException.ToString
            End If

            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub SetTasksTabSecurity()
        Dim UserSecurity As New IG_UserSecurity()
        ' The element name, leading spaces included, is passed as the lookup key, together with
        ' the current user's role ID.
        Select Case UserSecurity.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Tasks Tab")
            Case SecurityEnum.Hidden
                'If Tasks Tab For given UserRole is set to Hidden, don't worry about hiding it since it is only not shown by security if security for the UserRole on this tab is set to hidden
            Case SecurityEnum.View
                'if ProfilesTask Tab For given UserRole is set to View, make the Tasks listed in the Tasks Tab of ProfilesMain Read Only

                'This method will handle making all the textboxes within the calling form read-only.
                For Each menu_item As MenuItem In mnuTasks.MenuItems
                    ' With view-only access, every item in the tasks context menu is disabled, so
                    ' none of the actions in mnuTasks stay enabled. Hidden and Full access leave
                    ' the form unchanged.
                    menu_item.Enabled = False
                Next

                MakeTextBoxesReadOnly()

            Case SecurityEnum.Full
                'Don't have to do anything if ProfilesTask Tab for this user is Full.
        End Select
    End Sub

    ''' <summary>
    ''' Walks the form's direct controls and, for each one that is not a TextBox, only that
    ''' control's immediate children. A TextBox nested two containers deep stays editable. Top-level
    ''' boxes such as txtOpenTasks become read-only.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        Dim form_iterator As Integer = 0

        While form_iterator <= Me.Controls.Count - 1
            If TypeOf Me.Controls(form_iterator) Is TextBox Then
                Dim t_box As TextBox = CType(Me.Controls(form_iterator), TextBox)
                t_box.ReadOnly = True
            Else
                For Each c As Control In Me.Controls(form_iterator).Controls
                    If TypeOf c Is TextBox Then
                        Dim t_box As TextBox = CType(c, TextBox)
                        t_box.ReadOnly = True
                    End If
                Next
            End If

            form_iterator = form_iterator + 1
        End While

    End Sub

    Private Sub MenuItem65_Click(sender As Object, e As EventArgs) Handles MenuItem65.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Every selected TaskId is passed to the dialog before it opens. With no rows
            ' selected, the dialog opens with no IDs.
            Dim dlg_due_date As New frmTasksChangeDueDateDialog
            For Each c As Xceed.Grid.DataRow In dgTasks.DataRows
                If c.IsSelected Then
                    dlg_due_date.AddTaskID(CInt(c.Cells("TaskId").Value))
                End If
            Next

            ' The grid is reloaded and the confirmation shown only when the dialog returns OK.
            ' Cancel leaves the grid as it was.
            If dlg_due_date.ShowDialog = Windows.Forms.DialogResult.OK Then
                GetData()
                MessageBox.Show("Changes Saved.")
            End If

        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                ig_error.InnerException = ex.InnerException.ToString
            End If

            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem66_Click(sender As Object, e As EventArgs) Handles MenuItem66.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim a_task_ids As New ArrayList
            For Each c As Xceed.Grid.DataRow In dgTasks.DataRows
                If c.IsSelected Then
                    a_task_ids.Add(CInt(c.Cells("TaskId").Value))
                End If
            Next

            Dim ig_task As New IG_Task()
            ' Closes all the selected tasks with the current time as the close date. An empty
            ' selection passes an empty list, and the reload and the "Changes Saved." message
            ' still follow.
            ig_task.FlagTasksAsClosed(Date.Now, a_task_ids)
            GetData()
            MessageBox.Show("Changes Saved.")
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                ig_error.InnerException = ex.InnerException.ToString
            End If

            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdRefreshTasks_Click(sender As Object, e As EventArgs) Handles cmdRefreshTasks.Click
        ' Re-runs the query using the current date pickers. Nothing in this form reloads when a
        ' picker changes, so this button applies a new date range.
        GetData()
    End Sub
End Class
