' Collects the fields of a new task and inserts it through IG_Task, either once for the profile in
' txtProfileID or once per entry of alProfileIDs. Callers set ProjectID and alProfileIDs before
' the form loads, because the Load handler runs GetSetUp, which reads both to preselect a project
' or to switch to a multi-profile mode. Changing the profile ID text reloads the profile's related
' contacts, its name and the notify-when-complete addresses. Changing the project reloads the
' parent-task list and can replace the profile ID. Saving builds the task from the controls, may
' open a completion email dialog and record a contact, logs a session activity, closes the form
' and can then open the new task.
Imports System.ComponentModel
Imports WC_Core = BelreNo
Public Class frmTasksInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Backing field for ProjectID. The default 0 means no project, and every check in the form
    ''' tests for a value above 0, so a negative value also acts as no project.
    ''' </summary>
    Private mint_ProjectID As Integer = 0

    ''' <summary>
    ''' When this list holds any entry, the form runs in multi-profile mode. GetSetUp disables the
    ''' single-profile controls on Load, and cmdSave inserts one task per entry, converting each
    ''' entry with ToString and then CInt, so every entry must be numeric. Fill it before the form
    ''' is shown.
    ''' </summary>
    Public alProfileIDs As New ArrayList

    ''' <summary>
    ''' Must be set before the form loads for the project preselection in GetSetUp to take effect.
    ''' ShowInSelvaTix and the Closed handler read it as well.
    ''' </summary>
    Public Property ProjectID() As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(ByVal Value As Integer)
            mint_ProjectID = Value
        End Set
    End Property

    ''' <summary>
    ''' Hands the new-task request to the WPF command object instead of using this form. With a
    ''' project set, the project variant receives the project ID. Otherwise the first profile ID is
    ''' passed, or 0 when the list is empty. Example: ProjectID 0 and alProfileIDs {17, 42} calls
    ''' Task_NewTask(17), and 42 is not passed.
    ''' </summary>
    Public Sub ShowInSelvaTix()

        If mint_ProjectID > 0 Then

            WC_WindowsFormApplication.GetWPFCommandObject.Task_NewProjectTask(mint_ProjectID)

        Else

            Dim int_ProfileID As Integer = 0

            If alProfileIDs.Count > 0 Then
                ' The ArrayList item is an Object and is converted implicitly to Integer here.
                int_ProfileID = alProfileIDs.Item(0)
            End If

            WC_WindowsFormApplication.GetWPFCommandObject.Task_NewTask(int_ProfileID)

        End If

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub

    ''' <summary>
    ''' Runs when the form is shown and when it is hidden. DeselectAll leaves any preset description
    ''' unselected, so the first keystroke does not replace it.
    ''' </summary>
    Private Sub frm_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged

        txtDescr.Focus()

        txtDescr.DeselectAll()

    End Sub

    Private Sub frm_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Only when the task was created under a project is the open project window, found by
        ' name, asked to reload its child records so the new task appears there.
        If mint_ProjectID > 0 Then
            If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProjectMain") IsNot Nothing Then
                DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmProjectMain"), frmProjectMain).GetProjectChildRecords()
            End If
        End If

        ' Disposing after close means this instance cannot be shown again.
        Me.Dispose()

    End Sub

	''' <summary>
	''' Called from the Load handler, and the order matters. The user lists must be filled before
	''' the five user drop-downs can select the current user's number. The project table must be
	''' bound before the preselection check reads its rows.
	''' </summary>
	Friend Sub GetSetUp()
		Try
            Dim fs As New FormSetUp()

            fs.ApplyDefaults(Me)

            ' The sixth tab is kept only for two catalogs, compared after upper-casing and
            ' trimming. Every other catalog loses it.
            Select Case WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim
                Case "WELRANO", "BELSAVIO"
                Case Else
                    TabControl1.TabPages.Remove(TabPage6)
            End Select

			' For this one catalog the create-contact option starts unchecked. Multi-profile mode
			' below also clears it for every catalog.
			If WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper = "JALRINIA" Then
				chkCreateContact.Checked = False
			End If

			GetUsers()
			GetTaskTypes()
			' Each of the five user drop-downs defaults to the signed-in user's number. This works
			' because GetUsers has already loaded the active users and a None row.
			ddUser.SelectedValue = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum
			ddStartedBy.SelectedValue = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum
			ddConfirmedBy.SelectedValue = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum
			ddClosedBy.SelectedValue = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum
			ddAssignedBy.SelectedValue = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum

			Dim ig_p As New IG_Project
			Dim dt As DataTable = ig_p.GetProjectsDataTable(True, False, 0)
			' Binding the project table can raise ddProject's SelectedIndexChanged. That handler
			' loads parent tasks and may copy the project's profile into txtProfileID.
			ddProject.DataSource = dt
			ddProject.DisplayMember = "ProjectName"
			ddProject.ValueMember = "ProjectID"

			' Multi-profile mode. The profile box shows "Multiple", which txtProfileID_TextChanged
			' skips. Features that need a single profile or a single task are switched off:
			' contact creation, opening the task afterwards, and hours.
			If alProfileIDs.Count <> 0 Then
				txtProfileID.Enabled = False
				cmdProfileLookUp.Enabled = False
				cmdNone.Enabled = False
				txtProfileID.Text = "Multiple"
				lblProfileName.Text = "Multiple"
				chkCreateContact.Checked = False
				chkCreateContact.Enabled = False
				chkOpenTask.Checked = False
				chkOpenTask.Enabled = False
				ddHours.Enabled = False
			End If

			' The requested project is selected only when it is among the loaded rows, so an ID
			' outside the list leaves the bound default in place. Example: ProjectID 12 with rows
			' 3, 12 and 40 selects 12, while ProjectID 99 changes nothing.
			If mint_ProjectID > 0 Then
				Dim li As New List(Of Int32)
				For Each dr As DataRow In dt.Rows
					li.Add(CInt(dr("ProjectID")))
				Next
				If li.Contains(mint_ProjectID) Then
					ddProject.SelectedValue = mint_ProjectID
				End If
			End If

		Catch ex As Exception
			Throw ex
		End Try

        ' The hours box starts at "0". cmdSave also resets non-numeric hours text to "0" before
        ' converting it.
        ddHours.Text = "0"

		ToolTip1.SetToolTip(dteDateDue, "Click Down Arrow to Pick Date From Calendar.")
		ToolTip1.SetToolTip(dteReminderDate, "Click Down Arrow to Pick Date From Calendar.")
		ToolTip1.SetToolTip(txtDescr, "This Title Will Display In The ""Tasks Selector"" Datagrid.")
		ToolTip1.SetToolTip(ddUser, "Choose A User To Assign This Task To.")
		ToolTip1.SetToolTip(chkGlobal, "Checking Here Will Cause This Task To Appear On ALL Users Dashboards.")
		ToolTip1.SetToolTip(chkClosed, "Checking Here Will Mark This Task As Close And Remove It From The Assignee's Dashboard.")
		ToolTip1.SetToolTip(chkReminder, "Checking Here Will Set A Reminder For The Tasks Assignee.")
		ToolTip1.SetToolTip(txtProfileID, "ID Number For Your Reference Only.")
		ToolTip1.SetToolTip(cmdProfileLookUp, "Click To Select A Profile To Associate To This Task.")
		ToolTip1.SetToolTip(cmdSave, "Click This Button To Save The Task Data.")
		ToolTip1.SetToolTip(txtEmail, "You Can Place Several Email Addresses Here Separated By a Comma "","".")
		ToolTip1.SetToolTip(dteDateClosed, "Click Down Arrow to Pick Date From Calendar.")
		ToolTip1.SetToolTip(ddClosedBy, "Choose Username From Drop Down.")
		ToolTip1.SetToolTip(chkConfirmed, "To Acknowledge That You Have Seen This Task, Click Here.")
		ToolTip1.SetToolTip(dteDateConfirmed, "Click Down Arrow to Pick Date From Calendar.")
		ToolTip1.SetToolTip(ddConfirmedBy, "Choose Username From Drop Down.")
		ToolTip1.SetToolTip(chkMustConfirm, "Checking Here Will Require The Assigned User(s) To Acknowledge This Task.")
		ToolTip1.SetToolTip(chkStarted, "Using This Checkbox Enables You To Track When This Task Was Actually Started.")
		ToolTip1.SetToolTip(dteDateStarted, "Click Down Arrow to Pick Date From Calendar.")
		ToolTip1.SetToolTip(ddStartedBy, "Choose Username From Drop Down.")
		ToolTip1.SetToolTip(txtNotes, "Enter A Task Description Here.")
		ToolTip1.SetToolTip(ddPriority, "Set Task's Priority Level (""1"" Being The Highest).")
		ToolTip1.SetToolTip(ddTaskType, "Select Your Task Type.  If Your Task Type Is Not Listed Here, Please Contact Your Administrator.")
		ToolTip1.SetToolTip(chkIsPublic, "Checking This Box Will Enable Task To Be Displayed In Certain Published Web Components.")
		ToolTip1.SetToolTip(ddAssignedBy, "Assigned By Defaults To You, But You Can Change This By Selecting The Drop-Down Button.")
		ToolTip1.SetToolTip(txtURL, "This Title Will Display In The ""Tasks Selector"" Datagrid.")
		ToolTip1.SetToolTip(txtActual, "The ACTUAL Amount Of Hours Taken To Complete Tasks.")

        ' The license manager decides which optional parts stay. Without projects, the project
        ' selector, its labels and the fourth tab are removed. Without task budget, the budget and
        ' actual-hours boxes and their labels are hidden.
        Dim plm As New WC_Core.WC_ProductLicenseManager

		If plm.HasProjects = False Then
			Label2.Visible = False
			ddProject.Visible = False
			TabControl1.Controls.Remove(TabPage4)
			Label12.Visible = False
		End If

		If plm.HasTaskBudget = False Then
			txtBudget.Visible = False
			Label17.Visible = False
			txtActual.Visible = False
			Label18.Visible = False
		End If

	End Sub

	''' <summary>
	''' Fills five separate pick-list datasets, one per user drop-down, so each combo binds to its
	''' own data and their selections stay independent. Each dataset first gets a "None" row with
	''' UserNum 0, and then the same adapter appends active users sorted by name. As a result "None"
	''' sits at the top, and 0 is the value saved when nobody is chosen.
	''' </summary>
	Friend Sub GetUsers()
		Try
			' Clearing first means a repeated call does not stack extra rows.
			DsUserPickList1.Clear()
			DsUserPickList2.Clear()
			DsUserPickList3.Clear()
			DsUserPickList4.Clear()
			DsUserPickList5.Clear()
			Dim newrow As DataRow
			Dim newrow1 As DataRow
			Dim newrow2 As DataRow
			Dim newrow3 As DataRow
			Dim newrow4 As DataRow
			newrow = DsUserPickList1.Tables(0).NewRow
			newrow1 = DsUserPickList2.Tables(0).NewRow
			newrow2 = DsUserPickList3.Tables(0).NewRow
			newrow3 = DsUserPickList4.Tables(0).NewRow
			newrow4 = DsUserPickList5.Tables(0).NewRow
			newrow.Item("UserNum") = 0
			newrow.Item("UserName") = "None"
			newrow1.Item("UserNum") = 0
			newrow1.Item("UserName") = "None"
			newrow2.Item("UserNum") = 0
			newrow2.Item("UserName") = "None"
			newrow3.Item("UserNum") = 0
			newrow3.Item("UserName") = "None"
			newrow4.Item("UserNum") = 0
			newrow4.Item("UserName") = "None"
			DsUserPickList1.Tables(0).Rows.Add(newrow)
			DsUserPickList2.Tables(0).Rows.Add(newrow1)
			DsUserPickList3.Tables(0).Rows.Add(newrow2)
			DsUserPickList4.Tables(0).Rows.Add(newrow3)
			DsUserPickList5.Tables(0).Rows.Add(newrow4)
			newrow = Nothing
			newrow1 = Nothing
			newrow2 = Nothing
			newrow3 = Nothing
			newrow4 = Nothing
			daUserPickList.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order by Username ASC"
			daUserPickList.Fill(DsUserPickList1)
			daUserPickList.Fill(DsUserPickList2)
			daUserPickList.Fill(DsUserPickList3)
			daUserPickList.Fill(DsUserPickList4)
			daUserPickList.Fill(DsUserPickList5)
		Catch ex As Exception
			Throw ex
		Finally
			' Whatever happens, the Finally block leaves the shared SqlConnection1 closed, so
			' later methods can open it.
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub

	''' <summary>
	''' Appends the names of active task types in alphabetical order and selects the first one. The
	''' list is not cleared first, so a second call would append every name again. The save reads
	''' the chosen type from the combo's text.
	''' </summary>
	Friend Sub GetTaskTypes()
		Try
			Dim ig_d As New IG_Data("")
            ig_d.OpenDataReader("Select TaskType From TaskType Where Inactive <> 1 Order By TaskType ASC")
            While ig_d.DataReader.Read
				ddTaskType.Items.Add(ig_d.DataReader.GetString(0))
			End While
			ig_d.CloseDataReader()
			ig_d.Dispose()
			If ddTaskType.Items.Count > 0 Then ddTaskType.SelectedIndex = 0
		Catch ex As Exception
			Throw ex
		Finally
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub

	''' <summary>
	''' Opens the profile browser modally in single-select lookup mode. Each returned ID is written
	''' to txtProfileID in turn, so the last one stays, and an empty result leaves the box
	''' unchanged. Each write fires txtProfileID_TextChanged, which reloads contacts, name and
	''' emails.
	''' </summary>
	Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
		Me.Cursor = Cursors.WaitCursor
		Dim frm As New frmProfilesBrowser
		frm.IsLookUpForm = True
		frm.MultipleProfilesToReturn = False
		frm.ShowDialog()
		Dim al As ArrayList = frm.ReturnProfileIDs
		Dim o As Object = New Object
		For Each o In al
			txtProfileID.Text = o.ToString
		Next
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Everything after confirmation sits under one handler. Any failure in conversion, insert or
	''' notification is recorded through IG_Error and shown, and the form stays open because Close
	''' is never reached.
	''' </summary>
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Me.Cursor = Cursors.WaitCursor
		' The DialogResult is compared by its name, and only Yes proceeds. Any other answer just
		' restores the cursor at the end.
		If MessageBox.Show("Are you sure you want to save this task?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
			Try
				' Single-profile path: exactly one task is inserted for the ID in txtProfileID.
				If alProfileIDs.Count = 0 Then
					Dim dbl As Double
					' Non-numeric hour text is replaced by "0" so the CDec calls below do not fail
					' on it. Example: "abc" is saved as 0 hours.
					If Double.TryParse(ddHours.Text, dbl) = False Then
						ddHours.Text = "0"
					End If
					If Double.TryParse(ddHoursProjected.Text, dbl) = False Then
						ddHoursProjected.Text = "0"
					End If
					Dim ig_t As New IG_Task
					' Each optional stage (closed, confirmed, reminder, started) stores its flag
					' as 1 or 0. When a stage is unchecked, its user is 0 and its date is the
					' fixed "1/1/1900", so whatever the disabled controls still hold is ignored.
					If chkClosed.Checked Then
						ig_t.Closed = 1
						ig_t.ClosedBy = ddClosedBy.SelectedValue
						ig_t.DateClosed = dteDateClosed.Value.ToString
					Else
						ig_t.Closed = 0
						ig_t.ClosedBy = 0
						ig_t.DateClosed = "1/1/1900"
					End If
					If chkGlobal.Checked Then
						ig_t.GlobalTask = 1
					Else
						ig_t.GlobalTask = 0
					End If
					If chkMustConfirm.Checked Then
						ig_t.MustConfirm = 1
					Else
						ig_t.MustConfirm = 0
					End If
					If chkConfirmed.Checked Then
						ig_t.Confirmed = 1
						ig_t.ConfirmedBy = ddConfirmedBy.SelectedValue
						ig_t.ConfirmedDate = dteDateConfirmed.Value.ToString
					Else
						ig_t.Confirmed = 0
						ig_t.ConfirmedBy = 0
						ig_t.ConfirmedDate = "1/1/1900"
					End If
					If chkReminder.Checked Then
						ig_t.ReminderDate = dteReminderDate.Value.ToString
						ig_t.ReminderFlag = 1
					Else
						ig_t.ReminderDate = "1/1/1900"
						ig_t.ReminderFlag = 0
					End If
					If chkStarted.Checked Then
						ig_t.Started = 1
						ig_t.StartedBy = ddStartedBy.SelectedValue
						ig_t.DateStarted = dteDateStarted.Value.ToString
					Else
						ig_t.Started = 0
						ig_t.StartedBy = 0
						ig_t.DateStarted = "1/1/1900"
					End If
					If chkIsPublic.Checked Then
						ig_t.IsPublic = 1
					Else
						ig_t.IsPublic = 0
					End If
					If chkPhoneCall.Checked Then
						ig_t.PhoneCall = 1
					Else
						ig_t.PhoneCall = 0
					End If
					If rdoError.Checked Then
						ig_t.TaskIsError = 1
					Else
						ig_t.TaskIsError = 0
					End If
					If rdoHowTo.Checked Then
						ig_t.HowTo = 1
					Else
						ig_t.HowTo = 0
					End If
					If rdoTechnical.Checked Then
						ig_t.Technical = 1
					Else
						ig_t.Technical = 0
					End If
					If chkDidNotRespond.Checked Then
						ig_t.DidNotRespond = 1
					Else
						ig_t.DidNotRespond = 0
					End If
					If chkFirstTimeResolution.Checked Then
						ig_t.FirstTimeResolution = 1
					Else
						ig_t.FirstTimeResolution = 0
					End If
					' ChangedBy receives the username, whereas the user fields below receive user
					' numbers.
					ig_t.ChangedBy = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
					ig_t.ContactID = 0
					ig_t.DateDue = dteDateDue.Value.ToString
					ig_t.Hours = CDec(ddHours.Text)
					ig_t.HoursProjected = CDec(ddHoursProjected.Text)
					ig_t.Notes = txtNotes.Text.Trim
					ig_t.PublicNotes = txtExternalNotes.Text.Trim
					ig_t.Priority = ddPriority.Text.Trim
					' Here txtProfileID holds a number: either a looked-up ID or "0" from cmdNone.
					' "Multiple" only occurs in the other branch.
					ig_t.ProfileID = CInt(txtProfileID.Text)
					ig_t.ProjectID = ddProject.SelectedValue
					ig_t.TaskDescription = txtDescr.Text.Trim
					ig_t.TaskType = ddTaskType.Text.Trim
					ig_t.UserNum = ddUser.SelectedValue
					ig_t.AssignedBy = ddAssignedBy.SelectedValue
					ig_t.DateAssigned = Date.Now.ToString
					ig_t.NotifyWhenComplete = txtEmail.Text.Trim
					ig_t.Budget = CDec(txtBudget.Text)
					ig_t.Actual = CDec(txtActual.Text)
					ig_t.URL = txtURL.Text.Trim
					' The parent task is read by its TaskID column from the selected row of the
					' milestone list that ddProject_SelectedIndexChanged loaded.
					ig_t.ParentTaskID = CType(ddParentTask.SelectedItem, DataRowView).Item("TaskID")
					ig_t.OriginalDateDue = dteOriginalDateDue.Value.ToShortDateString
					ig_t.EstimatedStartDate = dteEstimatedStartDate.Value.ToShortDateString
					ig_t.DaysDueFromParentTaskClosed = CInt(txtDaysDueFromParentTaskClosed.Text)
					If chkMilestone.Checked Then
						ig_t.Milestone = 1
					Else
						ig_t.Milestone = 0
					End If
					If chkCreateContact.Checked Then
						ig_t.CreateContactRecordOnClose = 1
					Else
						ig_t.CreateContactRecordOnClose = 0
					End If
					ig_t.InitialRequest = dteInitialRequest.Value.ToString
					ig_t.FirstResponse = dteFirstResponse.Value.ToString
					' Only the single-profile path stores the chosen related contact. Header rows
					' in that list carry -1, and "None" carries 0.
					ig_t.ContactProfileID = ddProfileContact.SelectedValue
					' InsertTask's return value is shown to the user as the result message. The
					' TaskID read afterwards drives the notification, the activity log and opening
					' the task.
					MessageBox.Show(ig_t.InsertTask(Nothing, Nothing), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
					' Shows the completion email dialog, and may record a contact, only when the
					' task is saved as closed with addresses present.
					ClosedTaskNotifyRoutine(ig_t.TaskID)
					' Logs the creation as a session activity keyed by the new TaskID and the
					' current session ID.
					Dim ig_wca As IG_WC_Session_Activity = New IG_WC_Session_Activity
					ig_wca.ActivityDate = Date.Now.ToString
					ig_wca.ActivityName = Me.Name
					ig_wca.ActivityType = "SmartClient"
					ig_wca.FunctionName = ""
					ig_wca.ModuleName = ""
					ig_wca.ReportPath = ""
					ig_wca.UniqueIDName = "TaskID"
					ig_wca.UniqueIDValue = ig_t.TaskID.ToString
					ig_wca.SessionID = Module1.sint_WC_SessionID
					ig_wca.InsertWC_Session_Activity()
					Me.Cursor = Cursors.Default
					' Close runs first, so frm_Close (the project window refresh and Dispose)
					' happens before the new task is opened in the task main form.
					Me.Close()
					If chkOpenTask.Checked Then
						Call ig_t.AddTaskToTaskMainForm(ig_t.TaskID, True)
					End If
				Else
					' Multi-profile path: one new IG_Task per entry. After the loop, ig_t still
					' refers to the last task created, so the notification and opening steps use
					' only that TaskID. Example: profiles {5, 8, 9} insert three tasks, and
					' ClosedTaskNotifyRoutine receives the third task's ID.
					Dim ig_t As IG_Task = Nothing
					For Each o As Object In alProfileIDs
						Dim dbl As Double
						' Repeated on every pass, but after the first pass the hour text is
						' already numeric.
						If Double.TryParse(ddHours.Text, dbl) = False Then
							ddHours.Text = "0"
						End If
						If Double.TryParse(ddHoursProjected.Text, dbl) = False Then
							ddHoursProjected.Text = "0"
						End If
						ig_t = New IG_Task
						If chkClosed.Checked Then
							ig_t.Closed = 1
							ig_t.ClosedBy = ddClosedBy.SelectedValue
							ig_t.DateClosed = dteDateClosed.Value.ToString
						Else
							ig_t.Closed = 0
							ig_t.ClosedBy = 0
							ig_t.DateClosed = "1/1/1900"
						End If
						If chkGlobal.Checked Then
							ig_t.GlobalTask = 1
						Else
							ig_t.GlobalTask = 0
						End If
						If chkMustConfirm.Checked Then
							ig_t.MustConfirm = 1
						Else
							ig_t.MustConfirm = 0
						End If
						If chkConfirmed.Checked Then
							ig_t.Confirmed = 1
							ig_t.ConfirmedBy = ddConfirmedBy.SelectedValue
							ig_t.ConfirmedDate = dteDateConfirmed.Value.ToString
						Else
							ig_t.Confirmed = 0
							ig_t.ConfirmedBy = 0
							ig_t.ConfirmedDate = "1/1/1900"
						End If
						If chkReminder.Checked Then
							ig_t.ReminderDate = dteReminderDate.Value.ToString
							ig_t.ReminderFlag = 1
						Else
							ig_t.ReminderDate = "1/1/1900"
							ig_t.ReminderFlag = 0
						End If
						If chkStarted.Checked Then
							ig_t.Started = 1
							ig_t.StartedBy = ddStartedBy.SelectedValue
							ig_t.DateStarted = dteDateStarted.Value.ToString
						Else
							ig_t.Started = 0
							ig_t.StartedBy = 0
							ig_t.DateStarted = "1/1/1900"
						End If
						If chkIsPublic.Checked Then
							ig_t.IsPublic = 1
						Else
							ig_t.IsPublic = 0
						End If
						If chkPhoneCall.Checked Then
							ig_t.PhoneCall = 1
						Else
							ig_t.PhoneCall = 0
						End If
						If rdoError.Checked Then
							ig_t.TaskIsError = 1
						Else
							ig_t.TaskIsError = 0
						End If
						If rdoHowTo.Checked Then
							ig_t.HowTo = 1
						Else
							ig_t.HowTo = 0
						End If
						If rdoTechnical.Checked Then
							ig_t.Technical = 1
						Else
							ig_t.Technical = 0
						End If
						If chkDidNotRespond.Checked Then
							ig_t.DidNotRespond = 1
						Else
							ig_t.DidNotRespond = 0
						End If
						If chkFirstTimeResolution.Checked Then
							ig_t.FirstTimeResolution = 1
						Else
							ig_t.FirstTimeResolution = 0
						End If
						ig_t.ChangedBy = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
						ig_t.ContactID = 0
						ig_t.DateDue = dteDateDue.Value.ToString
						ig_t.Hours = CDec(ddHours.Text)
						ig_t.HoursProjected = CDec(ddHoursProjected.Text)
						ig_t.Notes = txtNotes.Text.Trim
						ig_t.PublicNotes = txtExternalNotes.Text.Trim
						ig_t.Priority = ddPriority.Text.Trim
                        ' The profile ID is the only value that differs between passes. Every
                        ' other field is read from the same controls each time.
                        ig_t.ProfileID = CInt(o.ToString)
						ig_t.ProjectID = ddProject.SelectedValue
						ig_t.TaskDescription = txtDescr.Text.Trim
						ig_t.TaskType = ddTaskType.Text.Trim
						ig_t.UserNum = ddUser.SelectedValue
						ig_t.AssignedBy = ddAssignedBy.SelectedValue
						ig_t.DateAssigned = Date.Now.ToString
						ig_t.NotifyWhenComplete = txtEmail.Text.Trim
						ig_t.Budget = CDec(txtBudget.Text)
						ig_t.Actual = CDec(txtActual.Text)
						ig_t.URL = txtURL.Text.Trim
						ig_t.ParentTaskID = CType(ddParentTask.SelectedItem, DataRowView).Item("TaskID")
						ig_t.OriginalDateDue = dteOriginalDateDue.Value.ToShortDateString
						ig_t.EstimatedStartDate = dteEstimatedStartDate.Value.ToShortDateString
						ig_t.DaysDueFromParentTaskClosed = CInt(txtDaysDueFromParentTaskClosed.Text)
						If chkMilestone.Checked Then
							ig_t.Milestone = 1
						Else
							ig_t.Milestone = 0
						End If
						If chkCreateContact.Checked Then
							ig_t.CreateContactRecordOnClose = 1
						Else
							ig_t.CreateContactRecordOnClose = 0
						End If
						ig_t.InitialRequest = dteInitialRequest.Value.ToString
						ig_t.FirstResponse = dteFirstResponse.Value.ToString
						' The return value is ignored here, and a single summary message follows
						' the loop instead.
						ig_t.InsertTask(Nothing, Nothing)
					Next
					MessageBox.Show("Task created for indicated profiles.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' In this mode txtProfileID reads "Multiple", so ClosedTaskNotifyRoutine skips
                    ' creating a contact.
                    ClosedTaskNotifyRoutine(ig_t.TaskID)
                    Me.Cursor = Cursors.Default
					Me.Close()
					' GetSetUp unchecked and disabled chkOpenTask in multi-profile mode, so this
					' step runs only if something checks it again.
					If chkOpenTask.Checked Then
						Call ig_t.AddTaskToTaskMainForm(ig_t.TaskID, True)
					End If
				End If
			Catch ex As Exception
				' The error is recorded with date, user, catalog, message, stack trace, inner
				' exception and form name, then shown to the user.
				Dim ig_error As New IG_Error
				ig_error.ErrorDate = Date.Now.ToString
				ig_error.UserName = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
				ig_error.DBName = WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog
				ig_error.StackTrace = ex.StackTrace
				ig_error.ErrorMessage = ex.Message
				If ex.InnerException IsNot Nothing Then
					ig_error.InnerException = ex.InnerException.ToString
				End If
				ig_error.FormName = Me.Name
				ig_error.RecordError()
				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Reads ASF and Email for the profile whose ID is in txtProfileID. The label receives ASF and
	''' txtEmail receives the email, with the last row read winning, and empty text skips the query.
	''' In txtProfileID_TextChanged, GetNotifyWhenCompleteEmailAddresses runs right after and
	''' replaces txtEmail again.
	''' </summary>
	Private Sub GetProfileName()
		Try
			If txtProfileID.Text <> "" Then
				Dim ig_d As New IG_Data("")
                ' Because of CInt followed by ToString, only numeric text reaches the query.
                ' Non-numeric text throws before the query is built.
                ig_d.OpenDataReader("Select ASF, Email from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString)
                While ig_d.DataReader.Read
					lblProfileName.Text = ig_d.DataReader.GetString(0)
					txtEmail.Text = ig_d.DataReader.GetString(1)
				End While
			End If
		Catch ex As Exception
            Throw ex
		End Try
	End Sub

	''' <summary>
	''' Recomputes the notify addresses. The assigner's email is included only when the assigner
	''' differs from the assignee, together with the selected profile's email, and the two are
	''' joined with ";" when both are non-empty. Example: assigner a@x, a different assignee, and
	''' profile email p@y gives "a@x;p@y". If the assigner is also the assignee, the result is
	''' "p@y". Anything typed into txtEmail is overwritten.
	''' </summary>
	Private Sub GetNotifyWhenCompleteEmailAddresses()
		Try
            Dim assigned_by_email As String = ""
			Dim profile_email As String = ""
			' With no selected value yet, for example while the list is still being bound, the
			' assigner's address is skipped.
			If ddAssignedBy.SelectedValue IsNot Nothing Then
				If CInt(ddAssignedBy.SelectedValue) <> CInt(ddUser.SelectedValue) Then
					' SqlConnection.Open throws on a connection that is already open, so the
					' connection is closed first.
					If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
					SqlCommand1.CommandText = "Select Email from Users Where UserNum = " & CInt(ddAssignedBy.SelectedValue).ToString
					SqlConnection1.Open()
					Dim objReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
                    While objReader.Read()
                        assigned_by_email = objReader.Item("Email").ToString
                    End While
					objReader.Close()
					SqlConnection1.Close()
				End If
			End If
            ' Empty text and "Multiple" are excluded because CInt would throw on either.
            If txtProfileID.Text <> "" And txtProfileID.Text <> "Multiple" Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.CommandText = "Select Email from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString
                SqlConnection1.Open()
                Dim objReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                While objReader.Read
                    profile_email = objReader.Item("Email").ToString
                End While
                objReader.Close()
            End If
			' When either address is empty, plain concatenation yields the other one, or "" when
			' both are empty.
			If assigned_by_email <> "" And profile_email <> "" Then
                txtEmail.Text = assigned_by_email & ";" & profile_email
			Else
                txtEmail.Text = assigned_by_email & profile_email
			End If
		Catch ex As Exception
			Throw ex
		Finally
			' Closes the connection in every case, including the profile branch, which does not
			' close it itself.
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Sub

	Private Sub ClearForm()
		chkGlobal.Checked = False
		chkClosed.Checked = False
		txtDescr.Text = ""
	End Sub

	''' <summary>
	''' Dispatches on the profile text. "0" only sets the label, and "Multiple" does nothing. Any
	''' other text loads contacts, then the name, then the emails, so the emails overwrite the
	''' address that GetProfileName placed in txtEmail.
	''' </summary>
	Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
		If txtProfileID.Text <> "0" Then
			If txtProfileID.Text <> "Multiple" Then
				' The text is converted implicitly to the Integer parameter, so non-numeric text
				' throws here.
				GetProfileContacts(txtProfileID.Text)
				GetProfileName()
				GetNotifyWhenCompleteEmailAddresses()
			End If
		Else
			lblProfileName.Text = "No Associated Profile"
		End If
	End Sub

	''' <summary>
	''' Builds the contact drop-down from profiles related to the given profile. "None" (0) comes
	''' first, then ordinary relations. Next comes a header row (-1) followed by profiles with
	''' RelationTypeID 52, then a header row (-1) followed by profiles with RelationTypeID 5 or 6. A
	''' header appears only when its group has members.
	''' </summary>
	Private Sub GetProfileContacts(ByVal intProfileID As Integer)
		Try
			Dim dtRelatedProfiles As New DataTable
			Dim dt As New DataTable
			Dim ig_pr As New IG_ProfileRelation
			Dim dcRN As New DataColumn("ReportName", GetType(System.String))
			Dim dcPR As New DataColumn("ProfileID", GetType(System.Int32))
			dt.Columns.Add(dcRN)
			dt.Columns.Add(dcPR)
            dtRelatedProfiles = ig_pr.GetRelatedProfiles(intProfileID)
			Dim nonad_contacts As New ArrayList
			Dim ad_former_employee_contacts As New ArrayList
            Dim ad_sales_prospect_contacts As New ArrayList
			For Each dr As DataRow In dtRelatedProfiles.Rows
				' Classification is per relation row, so a profile linked by two rows of different
				' types lands in two groups.
				If CInt(dr("RelationTypeID")) = 52 Then
					ad_sales_prospect_contacts.Add(dr("ProfileID"))
				ElseIf CInt(dr("RelationTypeID")) = 6 Or CInt(dr("RelationTypeID")) = 5 Then
                    ad_former_employee_contacts.Add(dr("ProfileID"))
				Else
					nonad_contacts.Add(dr("ProfileID"))
				End If
			Next
			Dim drNew As DataRow
			drNew = dt.NewRow
			drNew.Item(0) = "None"
			drNew.Item(1) = 0
			dt.Rows.Add(drNew)
			Dim dr1 As DataRow
			If nonad_contacts.Count > 0 Then
				For Each o As Object In nonad_contacts
					' For each collected ID, every relation row is rescanned. A profile with two
					' ordinary relation rows is therefore collected twice, and each pass matches
					' both rows, so it is listed four times.
					For Each dr As DataRow In dtRelatedProfiles.Rows
						If CInt(o) = CInt(dr("ProfileID")) Then
							dr1 = dt.NewRow
							dr1.Item(0) = dr("ReportName")
							dr1.Item(1) = dr("ProfileID")
							dt.Rows.Add(dr1)
						End If
					Next
				Next
			End If
            If ad_sales_prospect_contacts.Count > 0 Then
                dr1 = dt.NewRow
                dr1.Item(0) = "----AD SALES PROSPECTS----"
                ' The value -1 sets header rows apart from "None" (0) and from real IDs. cmdSave
                ' stores whichever value is selected as ContactProfileID.
                dr1.Item(1) = -1
                dt.Rows.Add(dr1)
                For Each o As Object In ad_sales_prospect_contacts
                    For Each dr As DataRow In dtRelatedProfiles.Rows
                        If CInt(o) = CInt(dr("ProfileID")) Then
                            dr1 = dt.NewRow
                            dr1.Item(0) = dr("ReportName")
                            dr1.Item(1) = dr("ProfileID")
                            dt.Rows.Add(dr1)
                        End If
                    Next
                Next
            End If
            If ad_former_employee_contacts.Count > 0 Then
                dr1 = dt.NewRow
                dr1.Item(0) = "----FORMER EMPLOYEES----"
                dr1.Item(1) = -1
                dt.Rows.Add(dr1)
                For Each o As Object In ad_former_employee_contacts
                    For Each dr As DataRow In dtRelatedProfiles.Rows
                        If CInt(o) = CInt(dr("ProfileID")) Then
                            dr1 = dt.NewRow
                            dr1.Item(0) = dr("ReportName")
                            dr1.Item(1) = dr("ProfileID")
                            dt.Rows.Add(dr1)
                        End If
                    Next
                Next
            End If
			' Binding the new table replaces any list loaded for a previous profile.
			ddProfileContact.DataSource = dt
			ddProfileContact.DisplayMember = "ReportName"
			ddProfileContact.ValueMember = "ProfileID"
		Catch ex As Exception
				Throw ex
		End Try
	End Sub

	''' <summary>
	''' Setting "0" fires TextChanged, which sets the same label. A profile ID of 0 is then saved as
	''' no profile.
	''' </summary>
	Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
		txtProfileID.Text = "0"
		lblProfileName.Text = "No Associated Profile"
	End Sub

	Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	''' <summary>
	''' This handler and the three like it only enable or disable editing. cmdSave decides from the
	''' check state alone whether a stage's date and user are saved.
	''' </summary>
	Private Sub chkReminder_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReminder.CheckedChanged
		If chkReminder.Checked = True Then
			dteReminderDate.Enabled = True
		Else
			dteReminderDate.Enabled = False
		End If
	End Sub

	Private Sub chkConfirmed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkConfirmed.CheckedChanged
		If chkConfirmed.Checked = True Then
			dteDateConfirmed.Enabled = True
			ddConfirmedBy.Enabled = True
		Else
			dteDateConfirmed.Enabled = False
			ddConfirmedBy.Enabled = False
		End If
	End Sub

	Private Sub chkStarted_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkStarted.CheckedChanged
		If chkStarted.Checked = True Then
			dteDateStarted.Enabled = True
			ddStartedBy.Enabled = True
		Else
			dteDateStarted.Enabled = False
			ddStartedBy.Enabled = False
		End If
	End Sub

	Private Sub chkClosed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkClosed.CheckedChanged
		If chkClosed.Checked = True Then
			dteDateClosed.Enabled = True
			ddClosedBy.Enabled = True
		Else
			dteDateClosed.Enabled = False
			ddClosedBy.Enabled = False
		End If
	End Sub

    ''' <summary>
    ''' Any change of assigner or assignee recomputes the addresses, because the assigner's email is
    ''' included only when the two differ. This also fires while the lists are being bound during
    ''' load.
    ''' </summary>
    Private Sub ddAssignedBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAssignedBy.SelectedIndexChanged
        GetNotifyWhenCompleteEmailAddresses()
    End Sub

    Private Sub ddUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddUser.SelectedIndexChanged
        GetNotifyWhenCompleteEmailAddresses()
    End Sub

	''' <summary>
	''' Reads the Users row of the selected assignee. When its EmailNotify is true, sends a message
	''' with the task ID, type, assigner, description, dates and both sets of notes. That user's
	''' address is passed in all four address arguments.
	''' </summary>
	Private Sub SendEmailNotifyRoutine(ByVal intTaskID As Integer)
		Try
            Dim ig_d As New IG_Data("")
            Dim dt2 As New DataTable
            ig_d.OpenDataReader("Select * From Users Where Usernum = " & CInt(ddUser.SelectedValue).ToString)
            While ig_d.DataReader.Read
                If CBool(ig_d.DataReader("EmailNotify")) = True Then
                    Dim ig_em As New IG_Email
                    Dim strTo As String = ig_d.DataReader("Email").ToString
                    Dim strSubject As String = "TaskID " & intTaskID.ToString & " has been assigned to you."
                    Dim strMessage As String = "TaskID: " & intTaskID.ToString & vbCrLf & "Task Type: " & ddTaskType.SelectedText & vbCrLf & "Assigned by: " & ddAssignedBy.SelectedText & vbCrLf
                    strMessage += "Descr: " & txtDescr.Text & vbCrLf & "Date Created: " & Date.Now.ToShortDateString & vbCrLf & "Date Due: " & dteDateDue.Value.ToShortDateString & vbCrLf
                    strMessage += "External Notes: " & txtExternalNotes.Text & vbCrLf & "Internal Notes: " & txtNotes.Text
                    Call ig_em.SendEmail(strTo, strTo, strTo, strTo, strSubject, strMessage, False, "", "", "", "")
                End If
            End While
            ig_d.CloseDataReader()
            ig_d.Dispose()
        Catch ex As Exception
            Throw ex
		End Try
	End Sub

    ''' <summary>
    ''' Acts only when the task was saved as closed and txtEmail is not blank. Prefills the
    ''' completion dialog with the addresses, description and external notes. For a single positive
    ''' profile with create-contact checked, it also records a contact dated today. The dialog is
    ''' modal, so the save waits until it is dismissed.
    ''' </summary>
    Private Sub ClosedTaskNotifyRoutine(TaskID As Integer)
        Try
            If chkClosed.Checked = True And txtEmail.Text.Trim <> "" Then

                Dim frm As New frmTaskClosed
                Dim str_Message As String

                frm.txtTO.Text = txtEmail.Text
                frm.txtMessage.Text = "The following task has been completed:" & vbCrLf & vbCrLf & _
                                        txtDescr.Text & vbCrLf & vbCrLf & _
                                        txtExternalNotes.Text


                ' AndAlso stops CInt from ever seeing "Multiple".
                If txtProfileID.Text <> "Multiple" AndAlso CInt(txtProfileID.Text) > 0 Then

                    If chkCreateContact.Checked Then
                        ' Splitting on ";" matches the joiner used in
                        ' GetNotifyWhenCompleteEmailAddresses. Comma-separated text stays a single
                        ' entry.
                        Dim emails() As String = txtEmail.Text.Trim.Split(";".ToCharArray)
                        ' The talked-with name is the ASF of the first address that belongs to a
                        ' profile related to this one, or empty when there is none.
                        Dim talkedWithValue As String = GetTalkedWithValue(emails, CInt(txtProfileID.Text))
                        Dim ig_c As New IG_Contact
                        ig_c.ContactDate = Date.Today.ToShortDateString
                        ig_c.ContactDescription = txtExternalNotes.Text.Trim
                        ig_c.Contactee = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
                        ig_c.ContactType = ""
                        ig_c.ProfileID = CInt(txtProfileID.Text)
                        ig_c.TalkedWith = talkedWithValue
                        ig_c.Subject = txtDescr.Text
                        ig_c.Hours = CDec(0)
                        ig_c.ReminderDate = "01/01/1900"
                        Call ig_c.InsertContact(Nothing, Nothing)
                    End If

                End If

                str_Message = ""
                ' The project name is appended with no separator. Example: TaskID 123 with project
                ' "Alpha" gives "Task Completed - (TaskID=123)Alpha". With no project (0), only
                ' the ID part remains.
                If CInt(ddProject.SelectedValue) > 0 Then
                    Dim ig_d As New IG_Data("")
                    str_Message = ig_d.ExecuteScalarCommand("Select ProjectName from Project Where ProjectID = " & CInt(ddProject.SelectedValue).ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    ig_d.Dispose()
                End If
                frm.txtSubject.Text = "Task Completed - (TaskID=" & TaskID.ToString & ")" & str_Message
                frm.lblTaskID.Text = "Task ID " & TaskID.ToString
                frm.cmdSend.Focus()
                frm.ShowDialog()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

	''' <summary>
	''' Walks the addresses in order, skipping blanks and any whose "@" is missing or is the first
	''' character. Once a name has been found, the remaining addresses are skipped. The query looks
	''' for profiles with that email that have a relation row pointing at the parent profile.
	''' Example: for ["boss@x", "client@y"], where only client@y matches a related profile, that
	''' profile's ASF is returned.
	''' </summary>
	Private Function GetTalkedWithValue(ByVal SendToEmails() As String, ByVal ParentProfileID As Integer) As String
		Try
			Dim i As Integer = 0
            Dim talkedWith As String = ""
			Dim s1 As String = ""
			While i <= SendToEmails.GetUpperBound(0)
                If talkedWith = "" And SendToEmails(i).Trim <> "" And SendToEmails(i).IndexOf("@") > 0 Then
                    SqlCommand1.CommandText = "Select ASF From Profile Where Email = @Email AND ISNULL((Select top 1 ProfileRelations.RelProfileID From ProfileRelations Where ProfileRelations.ProfileID = Profile.ProfileID and ProfileRelations.RelProfileID = " & ParentProfileID.ToString & "), 0) <> 0"
                    ' Parameters are cleared before and after each query, so @Email is never added
                    ' twice across passes or left behind on the shared SqlCommand1 for other
                    ' methods.
                    SqlCommand1.Parameters.Clear()
                    SqlCommand1.Parameters.AddWithValue("@Email", SendToEmails(i))
                    SqlConnection1.Open()
                    Dim objRead As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
                    While objRead.Read
                        talkedWith = objRead.GetString(0)
                    End While
                    objRead.Close()
                    SqlConnection1.Close()
                    SqlCommand1.Parameters.Clear()
                End If
                i += 1
			End While
            Return talkedWith
		Catch ex As Exception
			Throw ex
		Finally
			If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
		End Try
	End Function

	Private Sub txtProjectID_leave(ByVal sender As Object, ByVal e As System.EventArgs)
	End Sub

	''' <summary>
	''' Hands the trimmed URL to Process.Start, which opens it with the shell's default handler.
	''' Blank text does nothing, and failures are logged and shown rather than thrown.
	''' </summary>
	Private Sub lnkURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkURL.LinkClicked
        Try
            If txtURL.Text.Trim <> "" Then
                System.Diagnostics.Process.Start(txtURL.Text.Trim)
            End If
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = Date.Now.ToString
            ig_error.UserName = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ig_error.InnerException = ex.InnerException.ToString
            End If
            ig_error.FormName = Me.Name
            ig_error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
	End Sub

	''' <summary>
	''' Copies the lookup box into txtProfileID unless it is empty or "0". That copy then drives the
	''' profile cascade through txtProfileID_TextChanged.
	''' </summary>
	Private Sub txtProfileIDLookUp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProfileIDLookUp.TextChanged
		If txtProfileIDLookUp.Text <> "" Then
			If txtProfileIDLookUp.Text <> "0" Then
				txtProfileID.Text = txtProfileIDLookUp.Text
			End If
		End If
	End Sub

	''' <summary>
	''' Loads the project's milestone tasks as parent-task choices, then looks up the project's
	''' ProfileID. A positive ID replaces txtProfileID and triggers the profile cascade, while 0
	''' leaves the profile unchanged. Errors are logged and shown, not thrown.
	''' </summary>
	Private Sub ddProject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddProject.SelectedIndexChanged
		Try
			If ddProject.SelectedItem IsNot Nothing Then
				Dim ig_t As New IG_Task
				' The ID is read from the bound row rather than SelectedValue, so it does not
				' depend on ValueMember having been set yet.
				Dim projectid As Integer = CType(ddProject.SelectedItem, DataRowView).Item("ProjectID")
                ddParentTask.DataSource = ig_t.GetMilestoneTasks(projectid, True)
				ddParentTask.DisplayMember = "Descr"
				ddParentTask.ValueMember = "TaskID"
				Dim ig_d As New IG_Data("")
                Dim intProfileID As Integer = CInt(ig_d.ExecuteScalarCommand("Select Top 1 ProfileID From Project Where ProjectID = " & projectid.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                If intProfileID > 0 Then
                    txtProfileID.Text = intProfileID.ToString
                End If
			End If
		Catch ex As Exception
			Dim ig_error As New IG_Error
			ig_error.ErrorDate = Date.Now.ToString
			ig_error.UserName = WC_Core.WC_ApplicationManager.ApplicationInstance.WC_Username
			ig_error.DBName = WC_Core.WC_ApplicationManager.ApplicationInstance.InitialCatalog
			ig_error.StackTrace = ex.StackTrace
			ig_error.ErrorMessage = ex.Message
			If ex.InnerException IsNot Nothing Then
				ig_error.InnerException = ex.InnerException.ToString
			End If
			ig_error.FormName = Me.Name
			ig_error.RecordError()
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' The original due date follows the due date on every change, so the saved OriginalDateDue
	''' equals DateDue unless the original picker is changed afterwards.
	''' </summary>
	Private Sub dteDateDue_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dteDateDue.ValueChanged
		dteOriginalDateDue.Value = dteDateDue.Value
	End Sub

    ''' <summary>
    ''' The estimated start follows the actual start date only while Started is checked.
    ''' </summary>
    Private Sub dteDateStarted_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dteDateStarted.ValueChanged
        If chkStarted.Checked Then
            dteEstimatedStartDate.Value = dteDateStarted.Value
        End If
    End Sub

End Class
