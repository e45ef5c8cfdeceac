' Drives a project maintenance form: projects load from the query text already in txtSQLText into
' DsProjects1, and bsProjects tracks the current row. The tab that is showing decides what child
' data loads for that row: the task list with budget totals, or the notify participant list.
' Navigation buttons, tab changes and project ID changes all reload that child data through
' GetProjectChildRecords. Saving goes through UpdateProjectTable, which pushes profile and
' start-date changes down to the project's tasks before it writes the project rows. SqlConnection1
' and SqlCommand1 are shared by most queries, so each query clears parameters and opens and closes
' the connection around its own reader.
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Partial Public Class frmProjectMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Runs all one-time setup when the form loads: defaults, pick lists, the projects query and
    ''' tooltips.
    ''' </summary>
    Private Sub frmProjectInsert_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GetSetup()
    End Sub

    ''' <summary>
    ''' On close, commits pending edits, offers to save, then refreshes any open events form so it
    ''' shows the current task and project data.
    ''' </summary>
    Private Sub frmProjectInsert_Close(sender As Object, e As System.EventArgs) Handles Me.Closed
        Dim frmForm As Form
        ' EndEdit pushes any edit still pending in the bound controls into the row first, so
        ' HasChanges below also sees the last field the user typed in.
        bsProjects.EndEdit()
        If DsProjects1.HasChanges = True Then
            If MessageBox.Show("Would you like to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                UpdateProjectTable()
            End If
        End If
        ' Open forms are matched by their Name string, so only a form named exactly frmEventsMain
        ' gets refreshed.
        For Each frmForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If frmForm.Name = "frmEventsMain" Then
                CType(frmForm, frmEventsMain).GetEventChildRecords()
            End If
        Next
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Checked by UpdateProjectTable; when True, saves are refused with a message instead of
    ''' reaching the database.
    ''' </summary>
    Public Property UserHasReadOnlyAccess() As Boolean
        Get
            Return mbol_UserHasReadOnlyAccess
        End Get
        Set(ByVal value As Boolean)
            mbol_UserHasReadOnlyAccess = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the drop-downs before loading projects, so bound values on the first project row can
    ''' select matching items.
    ''' </summary>
    Private Sub GetSetup()
        Dim wfsu_ApplyDefaults As New FormSetUp
        wfsu_ApplyDefaults.ApplyDefaults(Me)
        Dim wc_WebUtilities As New IG_WebUtilities
        ' Stored for llblHTMLEditor_LinkClicked, which builds the editor URL from this folder.
        mstr_WebsiteRootFolder = wc_WebUtilities.GetWebsiteRootFolder
        GetUsers()
        GetProjectType()
        GetTaskColors()

        Dim iPR As New IG_ProfileRelation
        ' Passing 0 loads the related-profile list with no profile chosen yet; GetProfileName
        ' reloads it for the real profile ID.
        ddMainContact.DataSource = iPR.GetRelatedProfiles(0, True)
        ddMainContact.DisplayMember = "ReportName"
        ddMainContact.ValueMember = "ProfileID"

        Dim iPS As New IG_ProjectStatus
        ddProjectStatus.DataSource = iPS.GetProjectStatuses(SqlConnection1, SqlCommand1)
        ddProjectStatus.DisplayMember = "ProjectStatus"
        ddProjectStatus.ValueMember = "ProjectStatusID"


        ' The caller must put the projects query into txtSQLText before the form loads; if it is
        ' blank, no projects or tasks are loaded.
        If Trim(txtSQLText.Text) <> "" Then
            GetProjects()
            ' Runs after GetProjects, so on first load this longer column list, which also
            ' includes Priority, is the last one applied to dgTasks; later reloads through
            ' GetProjects apply the shorter list.
            Dim wcgd_Grid_Display As XceedGridDisplay = New XceedGridDisplay
            Dim wc_ColumnsToDisplay As New ArrayList

            wc_ColumnsToDisplay.Add("TaskID")
            wc_ColumnsToDisplay.Add("Descr")
            wc_ColumnsToDisplay.Add("DateDue")
            wc_ColumnsToDisplay.Add("DateCreated")
            wc_ColumnsToDisplay.Add("ProfileName")
            wc_ColumnsToDisplay.Add("ProjectName")
            wc_ColumnsToDisplay.Add("AssignedToUsername")
            wc_ColumnsToDisplay.Add("AssignedByUsername")
            wc_ColumnsToDisplay.Add("TaskType")
            wc_ColumnsToDisplay.Add("Closed")
            wc_ColumnsToDisplay.Add("DateClosed")
            wc_ColumnsToDisplay.Add("Started")
            wc_ColumnsToDisplay.Add("DateStarted")
            wc_ColumnsToDisplay.Add("Confirmed")
            wc_ColumnsToDisplay.Add("ConfirmedDate")
            wc_ColumnsToDisplay.Add("Hours")
            wc_ColumnsToDisplay.Add("HoursProjected")
            wc_ColumnsToDisplay.Add("IsPublic")
            wc_ColumnsToDisplay.Add("Priority")
            wc_ColumnsToDisplay.Add("TaskId")

            wcgd_Grid_Display.ShowListingDataColumns(dgTasks, wc_ColumnsToDisplay)
        End If
        SplitContainer1.SplitterDistance = 360

        ToolTip1.SetToolTip(ddAssignedTo, "User That Is Responsible For Project")
        ToolTip1.SetToolTip(cmdProfileLookUp, "Click To Select A Profile To Associate With This Project.")
        ToolTip1.SetToolTip(txtProfileID, "ID Number For Your Reference.")
        ToolTip1.SetToolTip(ddProjectType, "You Can Change Project Types Here.")
        ToolTip1.SetToolTip(ddProfileNavigator, "Drop-Down To Navigate To Records In Your Current Dataset.")
        ToolTip1.SetToolTip(cmdNew, "Click Here To Create A New Project.")
        ToolTip1.SetToolTip(cmdSave, "Click Here To Save A Project.")
        ToolTip1.SetToolTip(cmdDelete, "Click Here To Delete A Project.")
        ToolTip1.SetToolTip(cmdLookup, "Click Here To Find A Project.")
        ToolTip1.SetToolTip(cmdLast, "Click To Navigate To The Last Record In Your Dataset.")
        ToolTip1.SetToolTip(cmdNext, "Click To Navigate To The Next Record In Your Dataset.")
        ToolTip1.SetToolTip(cmdPrevious, "Click To Navigate To The Previous Record In Your Dataset.")
        ToolTip1.SetToolTip(cmdFirst, "Click To Navigate To The First Record In Your Dataset.")
    End Sub

    ''' <summary>
    ''' Replaces the project data with the result of the query in txtSQLText, then reloads the child
    ''' data for the current row and sets the task grid columns.
    ''' </summary>
    Private Sub GetProjects()

        Try
            ' Clearing first makes Fill replace the rows instead of merging the new result into
            ' the old one.
            DsProjects1.Clear()
            SqlConnection1.Close()
            daProject.SelectCommand.CommandText = txtSQLText.Text
            daProject.Fill(Me.DsProjects1)

            GetProjectChildRecords()

            Dim wcgd_Grid_Display As XceedGridDisplay = New XceedGridDisplay
            Dim wc_ColumnsToDisplay As New ArrayList

            wc_ColumnsToDisplay.Add("TaskID")
            wc_ColumnsToDisplay.Add("Descr")
            wc_ColumnsToDisplay.Add("DateDue")
            wc_ColumnsToDisplay.Add("DateCreated")
            wc_ColumnsToDisplay.Add("ProfileName")
            wc_ColumnsToDisplay.Add("ProjectName")
            wc_ColumnsToDisplay.Add("AssignedToUsername")
            wc_ColumnsToDisplay.Add("AssignedByUsername")
            wc_ColumnsToDisplay.Add("TaskType")
            wc_ColumnsToDisplay.Add("Closed")
            wc_ColumnsToDisplay.Add("DateClosed")
            wc_ColumnsToDisplay.Add("Started")
            wc_ColumnsToDisplay.Add("DateStarted")
            wc_ColumnsToDisplay.Add("Confirmed")
            wc_ColumnsToDisplay.Add("ConfirmedDate")
            wc_ColumnsToDisplay.Add("Hours")
            wc_ColumnsToDisplay.Add("HoursProjected")
            wc_ColumnsToDisplay.Add("IsPublic")

            wcgd_Grid_Display.ShowListingDataColumns(dgTasks, wc_ColumnsToDisplay)
        Catch ex As Exception

            ' Errors whose message mentions NextResult or DataReader are dropped without notice;
            ' every other error is rethrown to the caller.
            If InStr(ex.Message, "NextResult") > 0 Or InStr(ex.Message, "DataReader") > 0 Then
            Else
                Throw ex
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Totals the Budget and Actual columns over every loaded task row and shows both with two
    ''' decimals. Example: tasks with budgets 100.5 and 20 show "120.50"; with no task rows, both
    ''' boxes show "0.00".
    ''' </summary>
    Private Sub GetProjectBudget()

        Try


            Dim decBudget As Decimal = 0
            Dim decActual As Decimal = 0

            For i As Integer = 0 To DsProjectTasks1.Tables(0).Rows.Count - 1

                ' CDec fails on a DBNull cell, so one task with no Budget or Actual value makes
                ' the whole total fail and the error goes to the caller.
                decBudget = decBudget + CDec(DsProjectTasks1.Tables(0).Rows(i)("Budget"))
                decActual = decActual + CDec(DsProjectTasks1.Tables(0).Rows(i)("Actual"))
            Next

            txtBudget.Text = Format(decBudget, "0.00")
            txtActual.Text = Format(decActual, "0.00")

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Loads child data only for the tab now selected, matched by its caption text: "Tasks" reloads
    ''' the task list and budget totals, and "Notify" fills the participant list. Any other tab, or
    ''' an empty project table, loads nothing.
    ''' </summary>
    Public Sub GetProjectChildRecords()
        Try
            If DsProjects1.Tables(0).Rows.Count > 0 Then
                If TabControl1.SelectedTab.Text = "Tasks" Then
                    DsProjectTasks1.Clear()
                    daProjectTasks.SelectCommand.CommandText = "Select Tasks.*, TaskType.*, Users1.UserNum as AssignedByUserNum, Users1.Username as AssignedByUsername, Users2.UserNum as AssignedToUserNum, Users2.Username as AssignedToUsername, Profile.ASF as ProfileName, Project.ProjectName From tasks Left Outer Join TaskType on Tasks.TaskType = TaskType.TaskType Left Outer Join Users Users1 on Tasks.AssignedBy = Users1.UserNum Left Outer Join Users Users2 on Tasks.UserNum = Users2.UserNum Left Outer Join Profile on Tasks.ProfileID = Profile.ProfileID Left Outer Join Project On Tasks.ProjectID = Project.ProjectID WHERE Project.ProjectID = @ProjectID"
                    daProjectTasks.SelectCommand.Parameters.Clear()
                    ' The current project is found by using bsProjects.Position as a row index
                    ' into table 0, which assumes the binding order matches the table's row order.
                    daProjectTasks.SelectCommand.Parameters.AddWithValue("@ProjectID", DsProjects1.Tables(0).Rows(bsProjects.Position)("ProjectID").ToString)
                    daProjectTasks.Fill(Me.DsProjectTasks1)
                    GetProjectBudget()
                End If
                If TabControl1.SelectedTab.Text = "Notify" Then

                    ' Each visit to the Notify tab resets the priority to its first item, while
                    ' contact types load only once, when the list is still empty.
                    If ddPriority.Items.Count > 0 Then
                        ddPriority.SelectedIndex = 0
                    End If
                    If ddContactType.Items.Count = 0 Then
                        GetContactTypes()
                    End If

                    PopulatListBoxWithProjectParticipants()
                    PopulateDataGridWithParticipantList()
                    ' Runs after PopulatListBoxWithProjectParticipants, which also writes txtFrom
                    ' from the assigned user's email, so the application's own address is the
                    ' value that remains.
                    txtFrom.Text = WC_ApplicationManager.ApplicationInstance.WC_Email
                End If
            End If
        Catch ex As Exception

            If InStr(ex.Message, "NextResult") > 0 Or InStr(ex.Message, "DataReader") > 0 Then
            Else
                Throw ex
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Builds two separate user pick lists from the same query of active users, each starting with
    ''' a "None" entry whose UserNum is 0.
    ''' </summary>
    Private Sub GetUsers()
        Try
            DsUserPickList1.Clear()
            DsUserPickList2.Clear()
            Dim rowx1 As DataRow = DsUserPickList1.Tables(0).NewRow
            Dim rowx2 As DataRow = DsUserPickList2.Tables(0).NewRow
            ' The "None" row is added before Fill, so it comes first, ahead of the users sorted by
            ' name.
            rowx1("UserNum") = 0
            rowx1("UserName") = "None"
            rowx2("UserNum") = 0
            rowx2("UserName") = "None"
            DsUserPickList1.Tables(0).Rows.Add(rowx1)
            DsUserPickList2.Tables(0).Rows.Add(rowx2)
            rowx1 = Nothing
            rowx2 = Nothing
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(Me.DsUserPickList1)
            daUserPickList.Fill(Me.DsUserPickList2)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends project type names to ddProjectType without clearing it first, so calling it again
    ''' would duplicate every entry; GetSetup calls it once.
    ''' </summary>
    Private Sub GetProjectType()
        Dim drProjectType As SqlDataReader
        Try
            SqlCommand1.CommandText = "Select ProjectType From ProjectType Order By ProjectType ASC"
            SqlConnection1.Open()
            drProjectType = SqlCommand1.ExecuteReader
            Do While drProjectType.Read()
                ddProjectType.Items.Add(drProjectType("ProjectType").ToString)
            Loop
            drProjectType.Close()
            SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each navigation button moves the binding position first, then reloads the child data for the
    ''' row it lands on.
    ''' </summary>
    Private Sub cmdNext_Click(sender As Object, e As System.EventArgs) Handles cmdNext.Click
        bsProjects.MoveNext()
        GetProjectChildRecords()
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As System.EventArgs) Handles cmdPrevious.Click
        bsProjects.MovePrevious()
        GetProjectChildRecords()
    End Sub

    Private Sub cmdFirst_Click(sender As Object, e As System.EventArgs) Handles cmdFirst.Click
        bsProjects.MoveFirst()
        GetProjectChildRecords()
    End Sub

    Private Sub cmdLast_Click(sender As Object, e As System.EventArgs) Handles cmdLast.Click
        ' MoveLast and the child reload run only when at least one project row exists.
        If Me.DsProjects1.Tables("Project").Rows.Count > 0 Then
            bsProjects.MoveLast()
            GetProjectChildRecords()
        End If
    End Sub

    ''' <summary>
    ''' Opens the profile browser and tells it, by form and control name, to write the chosen single
    ''' profile ID into txtProfileID here; that change then fires txtProfileID_TextChanged.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(sender As Object, e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmBrowser As New frmProfilesBrowser
        frmBrowser.MdiParent = Me.MdiParent
        frmBrowser.WindowState = FormWindowState.Maximized
        frmBrowser.CallingFormsName = "frmProjectMain"
        frmBrowser.CallingFormsControlToPopulate = "txtProfileID"
        frmBrowser.MultipleProfilesToReturn = False
        frmBrowser.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the profile's ASF value as its name, then reloads the main-contact list for that
    ''' profile and selects the current project's MainContactProfileID. A blank ID does nothing.
    ''' </summary>
    Private Sub GetProfileName()
        Dim drProfileName As SqlDataReader
        Try
            If txtProfileID.Text <> "" Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                drProfileName = SqlCommand1.ExecuteReader
                Do While drProfileName.Read()
                    ' If several rows came back, the last one's value remains; if none did,
                    ' txtProfileName keeps its earlier text.
                    txtProfileName.Text = drProfileName(0).ToString
                Loop
                drProfileName.Close()
                SqlConnection1.Close()
                Dim iPR As New IG_ProfileRelation
                ' CInt fails on text that is not a whole number, so a non-numeric profile ID goes
                ' to the catch and is rethrown.
                ddMainContact.DataSource = iPR.GetRelatedProfiles(CInt(txtProfileID.Text), True)
                ddMainContact.DisplayMember = "ReportName"
                ddMainContact.ValueMember = "ProfileID"
                ddMainContact.SelectedValue = CInt(Me.DsProjects1.Tables("Project").Rows(bsProjects.Position)("MainContactProfileID"))
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Parameters are cleared even on failure, because SqlCommand1 is reused by other
            ' queries that set their own parameters.
            SqlCommand1.Parameters.Clear()
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then saves. Errors thrown from the save are logged through IG_Error
    ''' with user, database, stack trace and form name, then shown to the user, not rethrown.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        Try
            If MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString = "Yes" Then
                UpdateProjectTable()

            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim wcel_ErrorLogger As New IG_Error
            wcel_ErrorLogger.ErrorDate = Date.Now.ToString
            wcel_ErrorLogger.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            wcel_ErrorLogger.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            wcel_ErrorLogger.StackTrace = ex.StackTrace
            wcel_ErrorLogger.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                wcel_ErrorLogger.InnerException = ex.InnerException.ToString
            End If
            wcel_ErrorLogger.FormName = Me.Name
            wcel_ErrorLogger.RecordError()
            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the project rows. Before writing, it pushes a changed profile ID, and a changed start
    ''' date on a started project, down to the project's tasks. It reloads the projects afterward
    ''' and rethrows any error to the caller.
    ''' </summary>
    Friend Sub UpdateProjectTable()

        If mbol_UserHasReadOnlyAccess = False Then
            Dim intChangedRecordsCount As Integer = 0
            Try
                bsProjects.EndEdit()
                If DsProjects1.HasChanges Then
                    intChangedRecordsCount = DsProjects1.Tables("Project").GetChanges.Rows.Count
                End If
                ' Comparing the Original and Current versions of the current row shows whether the
                ' user changed the profile since the last load or save.
                Dim intOldProfileID As Integer = CInt(DsProjects1.Tables(0).Rows(bsProjects.Position)("ProfileID", DataRowVersion.Original))
                Dim intCurrentProfileID As Integer = CInt(DsProjects1.Tables(0).Rows(bsProjects.Position)("ProfileID", DataRowVersion.Current))

                If intOldProfileID <> intCurrentProfileID Then
                    Dim wcpr_Project As IG_Project = New IG_Project
                    wcpr_Project.UpdateAllProjectTaskProfileIDs(CInt(txtProjectID.Text), intOldProfileID, intCurrentProfileID)
                    wcpr_Project = Nothing
                End If

                '06/26/2019  Added ability to push changes to the start date down to all associated open tasks.
                If chkStarted.Checked = True Then 'If the project has been started... Replacement for the End User easy of use for setting all open tasks to started.
                    Dim intOldStartedFlag As Integer = CInt(DsProjects1.Tables(0).Rows(bsProjects.Position)("Started", DataRowVersion.Original))
                    Dim intCurrentStartedFlag As Integer = CInt(DsProjects1.Tables(0).Rows(bsProjects.Position)("Started", DataRowVersion.Current))
                    ' Tasks are shifted only when the Started checkbox is checked, the Started
                    ' flag differs from its loaded value, and the DateStarted value differs too.
                    If intOldStartedFlag <> intCurrentStartedFlag Then
                        Dim datOldDateStarted As Date = CDate(DsProjects1.Tables(0).Rows(bsProjects.Position)("DateStarted", DataRowVersion.Original))
                        Dim datCurrentDateStarted As Date = CDate(DsProjects1.Tables(0).Rows(bsProjects.Position)("DateStarted", DataRowVersion.Current))
                        If System.DateTime.Compare(datOldDateStarted, datCurrentDateStarted) <> 0 Then
                            Dim wcpr_Project As IG_Project = New IG_Project
                            Dim spnDaysOfSeparation As TimeSpan
                            Dim intDaysOfSeparation As Integer = 0
                            ' The shift in whole days is passed on with the new start date.
                            ' Example: original start 3/1 and new start 3/11 give 10; moving the
                            ' start earlier gives a negative number, and TimeSpan.Days drops any
                            ' partial day.
                            spnDaysOfSeparation = datCurrentDateStarted.Subtract(datOldDateStarted)
                            intDaysOfSeparation = spnDaysOfSeparation.Days
                            MessageBox.Show("You have started the project and modified the start date.  The start date and due date for all open tasks associated with this project will now be adjusted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            wcpr_Project.UpdateProjectTasksStartDateAndDateDue(datCurrentDateStarted, CInt(txtProjectID.Text), intDaysOfSeparation)
                            wcpr_Project = Nothing
                        End If
                    End If
                End If

                ' The project rows are written only after the task updates above, then GetProjects
                ' reloads the data so the form shows what was saved.
                daProject.Update(Me.DsProjects1, "Project")
                MessageBox.Show("Project Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetProjects()
            Catch ex As Exception
                Throw ex
            End Try
        Else
            MessageBox.Show("Read Only Access Does Not Allow For Saving Data Changes", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the project browser so the user can find a project; this form is not changed.
    ''' </summary>
    Private Sub cmdLookup_Click(sender As Object, e As System.EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmBrowser As New frmProjectBrowser
        frmBrowser.ShowInSelvaTix()
        frmBrowser.MdiParent = Me.MdiParent
        frmBrowser.WindowState = FormWindowState.Maximized
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the project shown in txtProjectID, shows the message text that
    ''' DeleteProject returns, and reloads the projects query.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As System.EventArgs) Handles cmdDelete.Click
        If MessageBox.Show("Are you sure you want to delete the current Project?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString = "Yes" Then
            Dim ip_Project As New IG_Project
            ip_Project.ProjectID = CInt(txtProjectID.Text)
            MessageBox.Show(ip_Project.DeleteProject, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetProjects()
        End If
    End Sub

    ''' <summary>
    ''' "0" means the project has no profile, so no lookup runs; any other value, blank included,
    ''' goes to GetProfileName, which skips blank IDs.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(sender As Object, e As System.EventArgs) Handles txtProfileID.TextChanged
        If txtProfileID.Text <> "0" Then
            GetProfileName()
        Else
            txtProfileName.Text = "No Associated Profile"
        End If
    End Sub

    ''' <summary>
    ''' Clears the profile link by setting the ID to "0", which also takes the no-profile branch of
    ''' txtProfileID_TextChanged.
    ''' </summary>
    Private Sub cmdNone_Click(sender As Object, e As System.EventArgs) Handles cmdNone.Click
        txtProfileID.Text = "0"
        txtProfileName.Text = "No Associated Profile"
    End Sub

    ''' <summary>
    ''' Checking Started enables both date pickers and sets both dates to now; unchecking only
    ''' disables them and keeps the dates as they are.
    ''' </summary>
    Private Sub chkStarted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkStarted.CheckedChanged
        If chkStarted.Checked Then
            dteDateStarted.Enabled = True
            dteDateDue.Enabled = True
            dteDateStarted.Value = DateTime.Now
            dteDateDue.Value = DateTime.Now
        Else
            dteDateStarted.Enabled = False
            dteDateDue.Enabled = False
        End If
    End Sub

    Private Sub chkCompleted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCompleted.CheckedChanged
        If chkCompleted.Checked Then
            dteDateCompleted.Enabled = True
            dteDateCompleted.Value = DateTime.Now
        Else
            dteDateCompleted.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the dates for an unchecked Started or Completed box to 1/1/1900.
    ''' </summary>
    Private Sub ResetDates()
        If chkStarted.Checked = False Then
            dteDateStarted.Value = "1/1/1900"
            dteDateDue.Value = "1/1/1900"
        End If
        If chkCompleted.Checked = False Then
            dteDateCompleted.Value = "1/1/1900"
        End If
    End Sub

    ''' <summary>
    ''' Opens the task insert form with the current project ID and profile ID filled in; CInt fails
    ''' if txtProjectID does not hold a whole number.
    ''' </summary>
    Private Sub cmdNewTask_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewTask.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmInsertTask As New frmTasksInsert
        frmInsertTask.ProjectID = CInt(txtProjectID.Text)
        frmInsertTask.txtProfileID.Text = txtProfileID.Text
        frmInsertTask.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switching tabs reloads the child data, because GetProjectChildRecords loads only for the tab
    ''' being shown.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        GetProjectChildRecords()
    End Sub

    ''' <summary>
    ''' Opens the tasks form with each task ID that GetTaskIDs returns for the grid selection, each
    ''' one converted to Integer before it is added.
    ''' </summary>
    Private Sub cmdViewTasks_Click(sender As System.Object, e As System.EventArgs) Handles cmdViewTasks.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmViewTasks As New frmTasksMain
            For Each TaskID As String In GetTaskIDs(DataGridHasSelectedRows())
                frmViewTasks.AddTaskID(CInt(TaskID))
            Next
            frmViewTasks.MdiParent = Me.MdiParent
            frmViewTasks.WindowState = FormWindowState.Maximized
            frmViewTasks.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports whatever DsProjectTasks1 holds now, which is the task list from the most recent load
    ''' of the Tasks tab.
    ''' </summary>
    Private Sub cmdExcelExport_Click(sender As Object, e As System.EventArgs) Handles cmdExcelExport.Click
        Dim excelExport = New IG_ExcelExport()
        excelExport.CreateExcelFile(Me.DsProjectTasks1, "Tasks")
        excelExport = Nothing
    End Sub

    ''' <summary>
    ''' After confirmation, deletes one selected task, shows the message from DeleteTask, and
    ''' reloads the child data. Nothing is deleted when no row is selected.
    ''' </summary>
    Private Sub cmdDeleteTask_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteTask.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If MessageBox.Show("Are you sure you want to delete this Task?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                If DataGridHasSelectedRows() = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                Dim intCounter As Integer = 0
                Dim intTaskID As Integer = 0
                ' The scan runs over all rows and keeps overwriting intTaskID, so when several
                ' rows are selected, the last selected one in grid order is the task deleted.
                Do Until intCounter > dgTasks.DataRows.Count - 1
                    If dgTasks.DataRows(intCounter).IsSelected Then
                        intTaskID = CInt(dgTasks.DataRows(intCounter).Cells("TaskId").Value)
                    End If
                    intCounter = intCounter + 1
                Loop
                Dim ip_Task As New IG_Task
                ip_Task.TaskID = intTaskID
                MessageBox.Show(ip_Task.DeleteTask, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetProjectChildRecords()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A non-blank project ID reloads the child data for the tab now showing.
    ''' </summary>
    Private Sub txtProjectID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProjectID.TextChanged
        If txtProjectID.Text <> "" Then
            GetProjectChildRecords()
        End If
    End Sub

    ''' <summary>
    ''' Passes the current project ID to the form for extending task due dates and opens it.
    ''' </summary>
    Private Sub cmdExtendDueDates_Click(sender As System.Object, e As System.EventArgs) Handles cmdExtendDueDates.Click
        Dim frmExtendDueDates As New frmProjectExtendTaskDueDates
        frmExtendDueDates.txtProjectID.Text = txtProjectID.Text
        frmExtendDueDates.MdiParent = Me.MdiParent
        frmExtendDueDates.WindowState = FormWindowState.Maximized
        frmExtendDueDates.ShowInSelvaTix()
    End Sub

    ''' <summary>
    ''' New projects are created in a separate insert form; this form's data is not reloaded here.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As System.EventArgs) Handles cmdNew.Click
        Dim frmNewProject As New frmProjectInsert
        frmNewProject.MdiParent = Me.MdiParent
        frmNewProject.WindowState = FormWindowState.Maximized
        frmNewProject.ShowInSelvaTix()
    End Sub

    Private Sub llblHTMLEditor_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblHTMLEditor.LinkClicked
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The URL is built by joining the configured web root, the website root folder read in
            ' GetSetup, and the editor page path, then opened by the shell's default handler.
            Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot + mstr_WebsiteRootFolder + "/WCPages/HTMLEditor.htm")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills ListBox1 from four queries in turn: the project's assigned user, the task users, the
    ''' project's profile and the task profiles. Items read "name -- UserNum n" or "name --
    ''' ProfileID n", and a user or profile linked to several tasks appears once per task.
    ''' </summary>
    Public Sub PopulatListBoxWithProjectParticipants()

        'Based on what we get from the data reader, will determine which user, profile and lead the item is connected to.
        Try
            ListBox1.Items.Clear()

            ' The connection is closed first and reopened for each query, so each reader works on
            ' its own open connection and no earlier reader is still open on it.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlCommand1.Parameters.Clear()
            ' The @ProjectID parameter is set once and reused by all four queries below, which
            ' change only CommandText.
            SqlCommand1.Parameters.AddWithValue("@ProjectID", txtProjectID.Text)

            'Get project part/users..
            SqlCommand1.CommandText = "Select Users.Username, Project.AssignedTo, Users.Email from Project inner join Users on Project.AssignedTo = Users.UserNum where Project.ProjectID = @ProjectID"

            SqlConnection1.Open()
            Dim drProjectUsers As SqlDataReader = SqlCommand1.ExecuteReader
            Do While drProjectUsers.Read
                ' Overwrites txtFrom with the assigned user's email; GetProjectChildRecords then
                ' replaces it with the application's own email.
                txtFrom.Text = drProjectUsers("Email").ToString
                ListBox1.Items.Add(drProjectUsers("Username").ToString & " -- UserNum " & drProjectUsers("AssignedTo").ToString)
            Loop
            drProjectUsers.Close()
            SqlConnection1.Close()

            SqlCommand1.CommandText = "Select Users.Username, Tasks.UserNum, Users.Email from Tasks inner join Users on Tasks.UserNum = Users.UserNum where Tasks.ProjectID = @ProjectID"
            SqlConnection1.Open()
            Dim drTaskUsers As SqlDataReader = SqlCommand1.ExecuteReader
            Do While drTaskUsers.Read
                ListBox1.Items.Add(drTaskUsers("Username").ToString & " -- UserNum " & drTaskUsers("UserNum").ToString)
            Loop
            drTaskUsers.Close()
            SqlConnection1.Close()

            SqlCommand1.CommandText = "Select Profile.ASF, Profile.ReportName, Profile.ProfileID from Project inner join Profile on Project.ProfileID = Profile.ProfileID where Project.ProjectID = @ProjectID"
            SqlConnection1.Open()
            Dim drProjectProfile As SqlDataReader = SqlCommand1.ExecuteReader
            Do While drProjectProfile.Read
                ListBox1.Items.Add(drProjectProfile("ReportName").ToString & " -- ProfileID " & drProjectProfile("ProfileID").ToString)
            Loop
            drProjectProfile.Close()
            SqlConnection1.Close()

            SqlCommand1.CommandText = "Select Profile.ASF, Profile.ReportName, Profile.ProfileID from Tasks inner join Profile on Tasks.ProfileID = Profile.ProfileID where Tasks.ProjectID = @ProjectID"
            SqlConnection1.Open()
            Dim drTaskProfile As SqlDataReader = SqlCommand1.ExecuteReader
            Do While drTaskProfile.Read
                ListBox1.Items.Add(drTaskProfile("ReportName").ToString & " -- ProfileID " & drTaskProfile("ProfileID").ToString)
            Loop
            drTaskProfile.Close()
            SqlConnection1.Close()
            SqlCommand1.Parameters.Clear()

        Catch ex As Exception
            Dim wcel_ErrorLogger As New IG_Error
            wcel_ErrorLogger.ErrorDate = Date.Now.ToString
            wcel_ErrorLogger.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            wcel_ErrorLogger.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            wcel_ErrorLogger.StackTrace = ex.StackTrace
            wcel_ErrorLogger.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                wcel_ErrorLogger.InnerException = ex.InnerException.ToString
            End If
            wcel_ErrorLogger.FormName = Me.Name
            wcel_ErrorLogger.RecordError()
            ' Errors here are logged and shown with the base exception's full text; they are not
            ' rethrown, so the caller goes on running.
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
