' Edits a set of task records bound to the "Tasks" table of DsTasks1. Callers register task IDs
' with AddTaskID, and on load GetSetUp fills the pick lists and calls GetTasks, which queries
' those IDs, logs one session-activity row per task and restores the record position. Moving to
' another record changes txtTaskID, which reloads that task's contacts and user-time rows for the
' current binding position. Saving goes through UpdateTaskTable, which stamps modified rows,
' writes audit records when enabled and pushes changes through daTasks, unless
' UserHasReadOnlyAccess is set. The mbol_IntialLoad flag is shared state that stops the detail
' queries while GetTasks is refilling.
Imports BelreNo

Partial Public Class frmTasksMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' IDs collect in mary_TaskIDs, which GetTaskSQL reads, so they must be added before the form
    ''' loads. Duplicates are kept and simply repeat in the IN list.
    ''' </summary>
    Public Sub AddTaskID(ByVal TaskID As Int32)
        Try
            mary_TaskIDs.Add(TaskID)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' When True, UpdateTaskTable only shows a message and saves nothing, both from cmdSave and
    ''' from the save prompt on close.
    ''' </summary>
    Public Property UserHasReadOnlyAccess() As Boolean
        Get
            Return mbol_UserHasReadOnlyAccess
        End Get
        Set(ByVal value As Boolean)
            mbol_UserHasReadOnlyAccess = value
        End Set
    End Property


#Region " Form Life Cycle Events "

    ''' <summary>
    ''' SqlConnection1 gets its connection string before GetSetUp runs the loading queries; the
    ''' Finally blocks of those loaders close this connection, and GetTalkedWithValue opens it
    ''' directly.
    ''' </summary>
    Private Sub frmTasksMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '----21661, 22369 OBDC Change
            SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            GetSetUp()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Runs on every show or hide; it puts the caret in the notes box with nothing selected, so
    ''' typing does not replace highlighted text.
    ''' </summary>
    Private Sub frmTasksMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        txtNotes.Focus()
        txtNotes.DeselectAll()
    End Sub


    Private Sub frmTasksMain_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' EndCurrentEdit pushes any value still being edited in a bound control into the row;
        ' without it HasChanges would miss the last edit. Answering No drops the changes, and the
        ' form is disposed either way.
        BindingContext(DsTasks1, "Tasks").EndCurrentEdit()
        If DsTasks1.HasChanges() Then
            ' The DialogResult is compared through its name, so "Yes" means DialogResult.Yes.
            If MessageBox.Show("Would you like to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                UpdateTaskTable()
            End If
        End If
        MyBase.Dispose()
    End Sub


    Friend Sub GetSetUp()

        dgContacts.ContextMenu = ContextMenu1
        dgTasksUserTime.ContextMenu = ContextMenu2
        Dim oForm As New FormSetUp
        ' Shared defaults are applied first, and the instance-specific visibility changes below
        ' then override them.
        oForm.ApplyDefaults(Me)

        'Disable the ClosedTaskSurveys Tab if CWInstance is not turned on (i.e it is a Belbenix Instance)
        Select Case WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim
            ' The catalog name is upper-cased and trimmed before matching. Only the two listed
            ' catalogs show the closed-task survey controls. Every other catalog hides them and
            ' also removes TabPage7.
            Case "WELRANO", "CWTDB"
                chkAddClosedTaskSurvey.Visible = True
                gbClosedTaskSurvey.Visible = True
            Case Else
                chkAddClosedTaskSurvey.Visible = False
                gbClosedTaskSurvey.Visible = False
                TabControl1.TabPages.Remove(TabPage7)
        End Select

        Dim oIGWeb As New IG_WebUtilities
        ' The website root folder is cached in a field when the form is set up.
        mstr_WebsiteRootFolder = oIGWeb.GetWebsiteRootFolder

        Dim oProject As New IG_Project


        'ProjectID dropdown / combobox
        ddProject.DataSource = oProject.GetProjectsDataTable(True, False, 0)
        ' The project dropdown shows ProjectName and yields ProjectID as its value.
        ddProject.DisplayMember = "ProjectName"
        ddProject.ValueMember = "ProjectID"


        ' The user and task-type lists are filled before GetTasks loads and positions the records.
        ' GetSalesOpportunities runs last and reads txtProfileID.Text as it stands after that
        ' positioning.
        GetUsers()
        GetTaskTypes()
        GetTasks()
        GetSalesOpportunities()

        ' bind my tooltips
        Me.ToolTip1.SetToolTip(Me.cmdLast, "Click To Navigate To The Last Record In Your Dataset.")
        Me.ToolTip1.SetToolTip(Me.cmdNext, "Click To Navigate To The Next Record In Your Dataset.")
        Me.ToolTip1.SetToolTip(Me.cmdPrevious, "Click To Navigate To The Previous Record In Your Dataset.")
        Me.ToolTip1.SetToolTip(Me.cmdFirst, "Click To Navigate To The First Record In Your Dataset.")
        Me.ToolTip1.SetToolTip(Me.cmdNew, "Click Here To Create A New Task.")
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Click Here To Save A Task.")
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "Click Here To Delete A Task.")
        Me.ToolTip1.SetToolTip(Me.cmdLookup, "Click Here To Find A Task.")
        Me.ToolTip1.SetToolTip(Me.ddProfileNavigator, "Drop-Down To Navigate To Records In Your Current Dataset.")
        Me.ToolTip1.SetToolTip(Me.txtProjectID, "ID Number For Your Reference.")
        Me.ToolTip1.SetToolTip(Me.ddTaskType, "You Can Change Task Types Here. ")
        Me.ToolTip1.SetToolTip(Me.cmdProfileLookUp, "Click To Select A Profile To Associate With This Project.")
        Me.ToolTip1.SetToolTip(Me.ddUser, "User This Task Is Assigned To.")
        Me.ToolTip1.SetToolTip(Me.ddAssignedBy, "User This Task Has Been Assigned By.")
        Me.ToolTip1.SetToolTip(Me.txtActual, "The ACTUAL Amount Of Hours Taken To Complete Tasks.")


        Dim oWC_LicenseManager As New WC_ProductLicenseManager
        ' Without the projects license, the project link, the dropdown and TabPage5 are taken off
        ' the form.
        If oWC_LicenseManager.HasProjects = False Then
            Me.LinkLabel1.Visible = False
            Me.ddProject.Visible = False
            Me.TabControl1.Controls.Remove(Me.TabPage5)

        End If

        ' Without the task-budget license, both hour fields and their labels are hidden, but they
        ' stay bound.
        If oWC_LicenseManager.HasTaskBudget = False Then
            Me.txtBudget.Visible = False
            Me.Label17.Visible = False
            Me.txtActual.Visible = False
            Me.Label18.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The opportunity list is keyed by the profile ID text of the shown task. It is reshaped into
    ''' SalesID/Display pairs for the dropdown.
    ''' </summary>
    Private Sub GetSalesOpportunities()
        Dim oSO As New IG_SalesOpportunity
        ddSalesOpportunity.DataSource = ReformatSalesOpportunites(oSO.GetOpenAnd30DaysClosedSalesOpportunities(Me.txtProfileID.Text))
        ddSalesOpportunity.ValueMember = "SalesID"
        ddSalesOpportunity.DisplayMember = "Display"
        oSO = Nothing
    End Sub

    ''' <summary>
    ''' Builds a two-column table whose first row is SalesID 0 "None", so the dropdown always offers
    ''' an empty choice. Status is checked in the order Closed, Lost, Expired, then Open, so a row
    ''' flagged both Closed and Lost shows as Closed. For example, Descr "Renewal", EstimatedAmount
    ''' 500 and only Expired = 1 gives "Renewal - Expired - $500". The result is assigned in
    ''' Finally, but an exception is still rethrown to the caller.
    ''' </summary>
    Private Function ReformatSalesOpportunites(ByVal dtCSO As DataTable) As DataTable
        Dim dtInfo As New DataTable
        Dim oDRow As DataRow
        Try
            Dim oSalesIDColumn As DataColumn = New DataColumn("SalesID", GetType(Int32))
            Dim oDisplay As DataColumn = New DataColumn("Display", GetType(String))

            dtInfo.Columns.Add(oSalesIDColumn)
            dtInfo.Columns.Add(oDisplay)

            oDRow = dtInfo.NewRow
            oDRow(0) = 0
            oDRow(1) = "None"
            dtInfo.Rows.Add(oDRow)

            For Each dr As DataRow In dtCSO.Rows
                oDRow = dtInfo.NewRow
                oDRow(0) = CInt(dr("SalesID"))
                If CInt(dr("Closed")) = 1 Then
                    oDRow(1) = dr("Descr").ToString + " - Closed - $" + dr("EstimatedAmount").ToString
                Else
                    If CInt(dr("Lost")) = 1 Then
                        oDRow(1) = dr("Descr").ToString + " - Lost - $" + dr("EstimatedAmount").ToString
                    Else
                        If CInt(dr("Expired")) = 1 Then
                            oDRow(1) = dr("Descr").ToString + " - Expired - $" + dr("EstimatedAmount").ToString
                        Else
                            oDRow(1) = dr("Descr").ToString + " - Open - $" + dr("EstimatedAmount").ToString
                        End If
                    End If
                End If

                dtInfo.Rows.Add(oDRow)
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ReformatSalesOpportunites = dtInfo
        End Try
    End Function


    ''' <summary>
    ''' Reloads DsTasksUserTime1 for the TaskID at the current binding position. With no task rows,
    ''' nothing is cleared or loaded.
    ''' </summary>
    Public Sub GetUserTaskTime()
        Try
            If DsTasks1.Tables(0).Rows.Count > 0 Then

                DsTasksUserTime1.Clear()

                Dim TaskID As Int32 = DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position()).Item("TaskID")
                ' The left outer join keeps time rows whose UserNum has no matching user, and
                ' Username becomes an empty string for them.
                Dim Sql As String = "Select TasksUserTime.*, ISNULL(UserName, '') as Username " & _
                                "From TasksUserTime Left Outer Join Users On TasksUserTime.UserNum = Users.UserNum " & _
                                "Where TasksUserTime.TaskID = " & TaskID.ToString

                Dim oData As New IG_Data("")
                oData.GetDataAdapter(Sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsTasksUserTime1.Tables(0))
                oData.Dispose()

            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the contacts of the task at the current binding position into
    ''' DsContactsAndProfiles1, following the same pattern as GetUserTaskTime.
    ''' </summary>
    Public Sub GetContacts()
        Try
            If DsTasks1.Tables(0).Rows.Count > 0 Then

                DsContactsAndProfiles1.Clear()

                Dim TaskID As Int32 = DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position()).Item("TaskID")
                ' ASF is looked up per contact through its ProfileID. It becomes an empty string
                ' when no profile matches or the value is null.
                Dim Sql As String = "Select ISNULL((Select ASF From Profile Where Profile.ProfileID = Contact.ProfileID), '') as ASF, " & _
                                    "Contact.* From Contact Where Contact.TaskID = " & TaskID.ToString

                Dim gdContacts As New IG_Data("")
                gdContacts.GetDataAdapter(Sql, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsContactsAndProfiles1.Tables(0))
                gdContacts.Dispose()


            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#End Region

#Region " Control Specific Methods "

    ''' <summary>
    ''' Fills five separate user pick-list datasets. Separate data sources give each bound control
    ''' its own currency manager, so choosing a user in one does not move the others.
    ''' </summary>
    Friend Sub GetUsers()
        Try

            DsUserPickList1.Clear()
            DsUserPickList2.Clear()
            DsUserPickList3.Clear()
            DsUserPickList4.Clear()
            DsUserPickList5.Clear()

            Dim oRow1 As DataRow
            Dim oRow2 As DataRow
            Dim oRow3 As DataRow
            Dim oRow4 As DataRow
            Dim oRow5 As DataRow

            oRow1 = DsUserPickList1.Tables(0).NewRow
            oRow2 = DsUserPickList2.Tables(0).NewRow
            oRow3 = DsUserPickList3.Tables(0).NewRow
            oRow4 = DsUserPickList4.Tables(0).NewRow
            oRow5 = DsUserPickList5.Tables(0).NewRow

            ' Each list gets a leading UserNum 0 "None" row before the fill, so "no user" sorts
            ' ahead of the alphabetical names.
            oRow1("UserNum") = 0
            oRow1("UserName") = "None"

            oRow2("UserNum") = 0
            oRow2("UserName") = "None"

            oRow3("UserNum") = 0
            oRow3("UserName") = "None"

            oRow4("UserNum") = 0
            oRow4("UserName") = "None"

            oRow5("UserNum") = 0
            oRow5("UserName") = "None"

            DsUserPickList1.Tables(0).Rows.Add(oRow1)
            DsUserPickList2.Tables(0).Rows.Add(oRow2)
            DsUserPickList3.Tables(0).Rows.Add(oRow3)
            DsUserPickList4.Tables(0).Rows.Add(oRow4)
            DsUserPickList5.Tables(0).Rows.Add(oRow5)

            oRow1 = Nothing
            oRow2 = Nothing
            oRow3 = Nothing
            oRow4 = Nothing
            oRow5 = Nothing

            ' The same adapter and query fill all five lists with active users ordered by name.
            daUserPickList.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order by Username ASC"
            daUserPickList.Fill(Me.DsUserPickList1)
            daUserPickList.Fill(Me.DsUserPickList2)
            daUserPickList.Fill(Me.DsUserPickList3)
            daUserPickList.Fill(Me.DsUserPickList4)
            daUserPickList.Fill(Me.DsUserPickList5)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only if it is left open, whether the fills succeed or fail.
            If SqlConnection1 IsNot Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills ddTaskType with active types first. If any inactive types exist, it then adds a blank
    ''' line, a header, another blank line and the inactive types. Items are appended without
    ''' clearing, so the list expects to be filled once per form.
    ''' </summary>
    Friend Sub GetTaskTypes()
        Try
            Dim dt As New DataTable
            Dim gd As New IG_Data("")

            gd.GetDataAdapter("Select TaskType, Inactive From TaskType Order By TaskType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            gd.Dispose()

            Dim aryActiveTaskTypes As New ArrayList
            Dim aryInactiveTaskTypes As New ArrayList

            For Each dr As DataRow In dt.Rows
                ' A bit column converts to "True" or "False". A null gives an empty string, so a
                ' null Inactive counts as active.
                If dr.Item("Inactive").ToString = "True" Then
                    aryInactiveTaskTypes.Add(dr.Item("TaskType"))
                Else
                    aryActiveTaskTypes.Add(dr.Item("TaskType"))
                End If
            Next

            If aryActiveTaskTypes.Count > 0 Then
                For Each item As Object In aryActiveTaskTypes
                    ddTaskType.Items.Add(item.ToString)
                Next

            End If

            If aryInactiveTaskTypes.Count > 0 Then
                ddTaskType.Items.Add("")
                ddTaskType.Items.Add("----INACTIVE TASK TYPES----")
                ddTaskType.Items.Add("")
                For Each item As Object In aryInactiveTaskTypes
                    ddTaskType.Items.Add(item.ToString)
                Next
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' txtTaskID changes whenever the bound record changes. During GetTasks the flag suppresses the
    ''' reload, because GetTasks calls GetContacts and GetUserTaskTime itself once the fill is done.
    ''' </summary>
    Private Sub txtTaskID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaskID.TextChanged

        If mbol_IntialLoad = False Then
            If txtTaskID.Text <> "" Then
                GetContacts()
                GetUserTaskTime()
            End If
        End If

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The currency manager keeps Position inside the list, so stepping past the last row stays
        ' on it.
        Me.BindingContext(DsTasks1, "Tasks").Position += 1
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        Me.BindingContext(DsTasks1, "Tasks").Position -= 1
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        Me.BindingContext(DsTasks1, "Tasks").Position = 0
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' The guard avoids setting Position to -1 when the table is empty.
        If DsTasks1.Tables("Tasks").Rows.Count > 0 Then
            Me.BindingContext(DsTasks1, "Tasks").Position = DsTasks1.Tables("Tasks").Rows.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then saves. Any exception from the save is recorded through
    ''' IG_Error, with user, catalog, stack trace, inner exception and form name, and then shown.
    ''' The cursor is reset on every path.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString = "Yes" Then
                UpdateTaskTable()
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Joins the registered IDs with commas. For example, IDs 12 and 7 give "Select * From Tasks
    ''' Where TaskID in (12,7)". With no IDs added, the text ends in "in ()".
    ''' </summary>
    Private Function GetTaskSQL() As String
        Try
            Dim Sql As String = ""
            Dim SqlWhere As String = ""
            Dim TaskID As Int32
            For Each TaskID In mary_TaskIDs
                If SqlWhere = "" Then
                    SqlWhere = TaskID.ToString
                Else
                    SqlWhere = SqlWhere & "," & TaskID.ToString
                End If
            Next

            Sql = "Select * From Tasks Where TaskID in (" & SqlWhere & ")"
            Return Sql
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Refills the Tasks table from the registered IDs. The position is moved to SelectedTaskID
    ''' when one is given, or else back to the row index held before the refill. The profile name,
    ''' contacts and user time are then loaded once for that row.
    ''' </summary>
    Friend Sub GetTasks(Optional ByVal SelectedTaskID As Int32 = 0)

        'Added mbol_IntialLoad to bypass Contacts and UserDetails query until Load is complete.  The queries do not need to be executed until the 
        'forms position has changed
        mbol_IntialLoad = True

        Try

            ' The position is read before Clear, because clearing the table resets the binding.
            Dim OldIndex As Integer = BindingContext(DsTasks1, "Tasks").Position()

            DsTasks1.Clear()

            daTasks.SelectCommand.CommandText = GetTaskSQL()
            daTasks.Fill(Me.DsTasks1, "Tasks")
            'Add Session Activity Tracking
            If DsTasks1.Tables("Tasks").Rows.Count > 0 Then
                ' One session-activity record is written per loaded task, tagged with
                ' sint_WC_SessionID and the TaskID.
                For Each dr As DataRow In DsTasks1.Tables("Tasks").Rows
                    Dim activity As New IG_WC_Session_Activity
                    activity.ActivityDate = Date.Now.ToString
                    activity.ActivityName = Me.Name
                    activity.ActivityType = "SmartClient"
                    activity.FunctionName = ""
                    activity.ModuleName = ""
                    activity.ReportPath = ""
                    activity.UniqueIDName = "TaskID"
                    activity.UniqueIDValue = dr("TaskID").ToString
                    activity.SessionID = sint_WC_SessionID

                    activity.InsertWC_Session_Activity()
                Next
            End If

            'End Activity Tracking Code
            If SelectedTaskID > 0 Then

                ' The search scans every row. For example, with rows holding TaskIDs 5, 9 and 14
                ' and SelectedTaskID 9, Position becomes 1.
                For i As Integer = 0 To DsTasks1.Tables(0).Rows.Count - 1
                    Dim TaskRowID As Int32 = DsTasks1.Tables(0).Rows(i).Item("TaskID")
                    If TaskRowID = SelectedTaskID Then
                        If BindingContext(DsTasks1, "Tasks") IsNot Nothing Then
                            BindingContext(DsTasks1, "Tasks").Position = i
                        End If
                    End If
                Next
            Else
                ' The old index is reused only if it still exists. For example, OldIndex 3 with
                ' only 2 rows refilled leaves the position where the refill put it.
                If OldIndex < DsTasks1.Tables(0).Rows.Count Then
                    BindingContext(DsTasks1, "Tasks").Position = OldIndex
                End If

            End If

            GetProfileName()
            GetContacts()
            GetUserTaskTime()

        Catch ex As Exception

            ' Exceptions whose message contains "NEXTRESULT" are dropped, and all others are
            ' rethrown.
            If InStr(ex.Message.ToUpper, "NEXTRESULT") > 0 Then
                'Do Nothing
            Else
                Throw ex
            End If
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        mbol_IntialLoad = False

    End Sub

    ''' <summary>
    ''' Saves the Tasks table unless access is read-only. ClosedTaskNotifyRoutine runs before the
    ''' pending edit is committed.
    ''' </summary>
    Friend Sub UpdateTaskTable()

        If Me.mbol_UserHasReadOnlyAccess = False Then

            Dim irows As Integer = 0
            Try

                ClosedTaskNotifyRoutine()

                BindingContext(DsTasks1, "Tasks").EndCurrentEdit()

                If DsTasks1.HasChanges Then
                    irows = DsTasks1.Tables("Tasks").GetChanges.Rows.Count

                    For Each dr As DataRow In DsTasks1.Tables("Tasks").Rows
                        ' Only rows in the Modified state get DateChanged and ChangedBy. Newly
                        ' added rows are in the Added state and are not stamped here.
                        If dr.RowState = DataRowState.Modified Then
                            dr.Item("DateChanged") = Now()
                            dr.Item("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                        End If
                    Next

                    Dim oAudit As New IG_Audit
                    If oAudit.AuditTask = True Then
                        ' The audit receives GetChanges taken after the stamping, so the new
                        ' DateChanged and ChangedBy values are part of the audited rows.
                        oAudit.CreateAuditRecordsForUpdate(DsTasks1.Tables("Tasks").GetChanges, "TaskID", "Tasks", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                    End If

                End If

                ' Update runs even when nothing changed. Because the adapter accepts the changes
                ' it writes, the close handler then finds no changes and does not ask to save
                ' again.
                daTasks.Update(Me.DsTasks1, "Tasks")
                MessageBox.Show("Task Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If chkCloseAfterSave.Checked = True Then
                    Me.Close()
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            MessageBox.Show("Read Only Access Does Not Allow For Saving Task Changes", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Walks the addresses until one produces an ASF. It skips blank entries and those without an
    ''' "@" after the first character. The query returns the ASF of a profile with that email that
    ''' has a relation pointing to ParentProfileID, and the email is passed as a parameter. If
    ''' several profiles match, the last row read wins. An empty ASF lets the search continue with
    ''' the next address.
    ''' </summary>
    Private Function GetTalkedWithValue(ByVal SendToEmails() As String, ByVal ParentProfileID As Int32) As String
        Try
            Dim i As Integer = 0
            Dim TalkedWith As String = ""

            While i <= SendToEmails.GetUpperBound(0)
                If TalkedWith = "" And SendToEmails(i).Trim <> "" And SendToEmails(i).IndexOf("@") > 0 Then
                    SqlCommand1.CommandText = "Select ASF From Profile Where Email = @Email AND ISNULL((Select top 1 ProfileRelations.RelProfileID From ProfileRelations Where ProfileRelations.ProfileID = Profile.ProfileID and ProfileRelations.RelProfileID = " & ParentProfileID.ToString & "), 0) <> 0"
                    SqlCommand1.Parameters.Clear()
                    SqlCommand1.Parameters.AddWithValue("@Email", SendToEmails(i))
                    ' The connection is opened and closed around each lookup, and Finally closes
                    ' it again if an exception left it open.
                    SqlConnection1.Open()
                    Dim oReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                    While oReader.Read()
                        TalkedWith = oReader.GetString(0)
                    End While
                    oReader.Close()
                    SqlConnection1.Close()
                End If
                i = i + 1
            End While
            Return TalkedWith
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' For each row with a current version, compares the UserNum chosen in ddUser with the row's
    ''' original UserNum. When they differ, it reads that user's record and, if EmailNotify is set,
    ''' emails the task details. The subject and body come from the form's controls, so they
    ''' describe the record on screen.
    ''' </summary>
    Private Sub SendEmailNotifyRoutine()
        Try
            For Each oDR As DataRow In DsTasks1.Tables(0).Rows
                If oDR.HasVersion(DataRowVersion.Current) Then
                    If CInt(ddUser.SelectedValue) <> CInt(oDR("UserNum", DataRowVersion.Original)) Then
                        Dim oData As New IG_Data("")
                        Dim dt As New DataTable
                        oData.OpenDataReader("Select * From Users Where Usernum = " & ddUser.SelectedValue.ToString)
                        While oData.DataReader.Read
                            If CBool(oData.DataReader("EmailNotify")) = True Then
                                Dim oClass As New IG_Email
                                Dim SendToEmail As String = oData.DataReader("Email").ToString
                                Dim Subject As String = "TaskID " & txtTaskID.Text & " has been assigned to you."
                                Dim Body As String = "TaskID: " & txtTaskID.Text & vbCrLf & "Task Type: " & ddTaskType.SelectedText & vbCrLf & "Assigned by: " & ddAssignedBy.SelectedText & vbCrLf
                                Body = Body & "Descr: " & Me.txtDescr.Text & vbCrLf & "Date Created: " & CDate(oDR("DateCreated")).ToShortDateString & vbCrLf & "Date Due: " & dteDateDue.Value.ToShortDateString & vbCrLf
                                Body = Body & "External Notes: " & txtExternalNotes.Text & vbCrLf & "Internal Notes: " & txtNotes.Text
                                ' The same address is passed in all four address arguments.
                                oClass.SendEmail(SendToEmail, SendToEmail, SendToEmail, SendToEmail, Subject, Body, False, "", "", "", "")
                            End If
                        End While
                        oData.CloseDataReader()
                        oData.Dispose()
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

End Class
