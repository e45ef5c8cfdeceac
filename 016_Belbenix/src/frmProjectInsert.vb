' Collects a new project's details on a Windows Forms screen, saves them through
' IG_Project.InsertProject, and can then create template tasks for the chosen project type. On
' load, GetSetup binds the user, project type, main contact and status dropdowns, selects the
' current user as assignee and seller, and resets the dates. Choosing a profile puts its ID into
' txtProfileID, whose TextChanged handler looks up the profile name and rebinds the main contact
' list. A save clears only the name, description and notes, so other entries carry over to the
' next project. Closing the form refreshes any open frmEventsMain.
Option Strict On
Option Explicit On

Imports BelreNo

''' <summary>
''' Me form is used to enter in new Projects
''' </summary>
''' <remarks></remarks>
Partial Public Class frmProjectInsert

#Region "Initialization"


    Private Sub frmProjectInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'DO NOT set up the controls until the form loads
        GetSetup()
    End Sub

    Private Sub frmProjectInsert_Close(sender As System.Object, e As System.EventArgs) Handles Me.Closed
        ' must call this to fill in the name of the client in case the user wants to add more events for that client
        For Each fr As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            ' Open forms are matched by their Name string, so every open form named frmEventsMain
            ' is refreshed, and no other form is touched.
            If fr.Name = "frmEventsMain" Then
                Dim temp As frmEventsMain = CType(fr, frmEventsMain)
                temp.GetEventChildRecords()
            End If
        Next
        MyBase.Dispose()
    End Sub


    Private Sub GetSetup()
        Dim newSetup As New FormSetUp
        newSetup.ApplyDefaults(Me)

        ' The user lists are filled before the current user's number is selected, so the selection
        ' has items to match against.
        GetUsers()
        GetProjectType()
        ddAssignedTo.SelectedValue = CType(WC_ApplicationManager.ApplicationInstance.WC_UserNum, Integer)
        ddSoldBy.SelectedValue = CType(WC_ApplicationManager.ApplicationInstance.WC_UserNum, Integer)
        Dim profileRelation As New IG_ProfileRelation
        ' Profile ID 0 is passed because no profile is chosen yet. GetProfileName rebinds this
        ' list with the real ID once txtProfileID changes.
        ddMainContact.DataSource = profileRelation.GetRelatedProfiles(0, True)
        ddMainContact.DisplayMember = "ReportName"
        ddMainContact.ValueMember = "ProfileID"

        ' Setting SelectedIndex to 0 on an empty ComboBox throws, so the first type is selected
        ' only when the ProjectType table returned rows.
        If ddProjectType.Items.Count > 0 Then
            ddProjectType.SelectedIndex = 0
        End If
        Dim ips As New IG_ProjectStatus
        ddProjectStatus.DataSource = ips.GetProjectStatuses(SqlConnection1, SqlCommand1)
        ddProjectStatus.DisplayMember = "ProjectStatus"
        ddProjectStatus.ValueMember = "ProjectStatusID"
        ' ResetDates runs after binding so that, with Started and Completed unchecked, the date
        ' pickers begin at 1/1/1900.
        ResetDates()
        SetHelpProvider()
    End Sub

    Private Sub SetHelpProvider()
        Me.HelpProvider1.HelpNamespace = IG_HelpProvider.HelpProviderNamespace
    End Sub


#End Region


#Region "Dropdowns"

    ''' <summary>
    ''' Fills two separate user datasets with the same rows, so each user dropdown has its own list.
    ''' A "None" row with UserNum 0 is added before Fill, so it stays first, ahead of the
    ''' name-sorted users.
    ''' </summary>
    Private Sub GetUsers()
        Try
            SqlConnection1.Open()
            DsUserPickList1.Clear()   'clear datasetUsers
            DsUserPickList2.Clear()

            'Add a single row to each DS 
            Dim dsRow As DataRow = DsUserPickList1.Tables(0).NewRow
            Dim dsRow2 As DataRow = DsUserPickList2.Tables(0).NewRow

            dsRow("UserNum") = 0                                        ' first order item
            dsRow("UserName") = "None"
            dsRow2("UserNum") = 0                                        ' first order item
            dsRow2("UserName") = "None"
            DsUserPickList1.Tables(0).Rows.Add(dsRow)
            DsUserPickList2.Tables(0).Rows.Add(dsRow2)
            dsRow = Nothing
            dsRow2 = Nothing

            ' Only active users are loaded, ordered by name, and the same adapter fills both
            ' datasets.
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(DsUserPickList1)                            'this fills the other users
            daUserPickList.Fill(DsUserPickList2)
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed whether or not the fills succeed. The state check keeps it
            ' from being closed when it never opened.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Fills in the project types
    ''' </summary>
    ''' <remarks>This notes how to fill in dropdowns or other form filling selections</remarks>
    Private Sub GetProjectType()
        Try
            Dim qt As New DataTable
            Dim DA As New IG_Data("")
            DA.GetDataAdapter("Select ProjectType, ProjectTypeID From ProjectType Order By ProjectType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(qt)
            ' The project type dropdown is bound to this DataTable. cmdSave_Click relies on that,
            ' because it reads ProjectTypeID from the selected item as a DataRowView.
            ddProjectType.DataSource = qt
            ddProjectType.ValueMember = "ProjectTypeID"
            ddProjectType.DisplayMember = "ProjectType"
            DA.Dispose()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Buttons"

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Nothing is saved unless the user answers Yes. The dialog result is compared as its
        ' string name.
        If MessageBox.Show("Are you sure you want to save this Project?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Dim CP As New IG_Project

            CP.AssignedTo = CInt(ddAssignedTo.SelectedValue)
            CP.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            If chkCompleted.Checked = True Then
                CP.Completed = 1
            Else
                CP.Completed = 0
            End If
            CP.DateChanged = DateTime.Now.ToString
            CP.DateCompleted = dteDateCompleted.Value.ToString
            CP.DateChanged = DateTime.Now.ToString
            CP.DateDue = dteDateDue.Value.ToString
            CP.DateStarted = dteDateStarted.Value.ToString
            CP.Descr = txtDescr.Text
            CP.NotesA = txtNotesA.Text
            CP.NotesB = txtNotesB.Text
            CP.NotesC = txtNotesC.Text
            ' The profile ID box must hold an integer, or CInt throws. It holds "0" when no
            ' profile is associated.
            CP.ProfileID = CInt(txtProfileID.Text)
            CP.ProjectName = txtProjectName.Text
            CP.ProjectType = ddProjectType.Text
            CP.SoldBy = CInt(ddSoldBy.SelectedValue)
            CP.Custom1 = txtCustom1.Text
            CP.Custom2 = txtCustom2.Text
            CP.Custom3 = txtCustom3.Text
            CP.Custom4 = txtCustom4.Text
            CP.Custom5 = txtCustom5.Text
            CP.Custom6 = txtCustom6.Text
            CP.Custom7 = txtCustom7.Text
            CP.Custom8 = txtCustom8.Text
            CP.Custom9 = txtCustom9.Text
            CP.Custom10 = txtCustom10.Text
            CP.EventID = CInt(txtEventID.Text)
            ' The original due date and estimated start date are stored as short date strings. The
            ' other dates use the full date-and-time ToString.
            CP.OriginalDateDue = CStr(dteOriginalDateDue.Value.ToShortDateString)
            CP.EstimatedStartDate = CStr(dteEstimatedStartDate.Value.ToShortDateString)
            CP.PublicStatus = txtPublicStatus.Text.Trim
            CP.InternalStatus = txtInternalStatus.Text.Trim
            ' The main contact's ID is read from the ProfileID column of the selected DataRowView,
            ' so a contact row must be selected.
            CP.MainContactProfileID = CInt(DirectCast(ddMainContact.SelectedItem, DataRowView)("ProfileID"))
            CP.ProjectStatusID = CInt(ddProjectStatus.SelectedValue)
            If chkStarted.Checked = True Then
                CP.Started = 1
            Else
                CP.Started = 0
            End If
            Dim resultMessage As String = CP.InsertProject
            ' The new project's ID is taken as the text after the first "ID " in the insert
            ' message. For a message such as "Project saved with ID 42", InStr finds "ID " at 20,
            ' so Mid starts at 23 and returns "42". If "ID " is absent, InStr gives 0, and Mid
            ' returns the message from its third character.
            Dim ProjectID As String = Mid(resultMessage, (InStr(resultMessage, "ID ") + 3))
            MessageBox.Show(resultMessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            'Do we have the conditions to push tasks?
            Dim tp As New IG_ProjectTemplate
            ' The project type ID comes from the selected row, not SelectedValue, and the template
            ' check runs only after the insert has produced an ID.
            If tp.ProjectTypeHasTemplateTasks(CInt(DirectCast(ddProjectType.SelectedItem, DataRowView)("ProjectTypeID"))) Then
                If MessageBox.Show("The project type you have selected has template tasks associated with it.  Would you like to create those tasks now?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                    ' Tasks are created from the estimated start date, the project type, the
                    ' profile and the ID parsed from the insert message.
                    tp.CreateTasksForProjectType(CDate(Me.dteEstimatedStartDate.Value), CInt(DirectCast(ddProjectType.SelectedItem, DataRowView)("ProjectTypeID")), CInt(txtProfileID.Text), CInt(ProjectID))
                    MessageBox.Show("Task(s) Created", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
            ' The form is cleared only after a confirmed save.
            ClearForm()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The profile browser opens maximized as a child of the same MDI parent. It is given this
    ''' form's name and the name of the textbox to fill, and only one profile may be chosen.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim p As New frmProfilesBrowser
        p.MdiParent = Me.MdiParent
        p.WindowState = FormWindowState.Maximized
        p.CallingFormsName = "frmProjectInsert"
        p.CallingFormsControlToPopulate = "txtProfileID"
        p.MultipleProfilesToReturn = False
        p.ShowInSelvaTix() ' Belbenix5 show frmProfilesBrowser in new framework.
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Does nothing for empty text. Otherwise it reads the profile's ASF value into txtProfileName,
    ''' keeping the last row if several are returned. It then rebinds the main contacts to profiles
    ''' related to this ID.
    ''' </summary>
    Private Sub GetProfileName()
        Try
            If txtProfileID.Text <> "" Then
                ' Closing first avoids opening a connection that is already open, because
                ' SqlConnection1 is shared with GetUsers.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = @ProfileID"
                ' SqlCommand1 is also passed to GetProjectStatuses, so old parameters are cleared
                ' before @ProfileID is added.
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                Dim reader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                While reader.Read
                    txtProfileName.Text = reader(0).ToString
                End While
                reader.Close()

                Dim profileRelation As New IG_ProfileRelation
                ' CInt throws if the ID text is not numeric, and the exception is rethrown to the
                ' caller.
                ddMainContact.DataSource = profileRelation.GetRelatedProfiles(CInt(txtProfileID.Text), True)
                ddMainContact.DisplayMember = "ReportName"
                ddMainContact.ValueMember = "ProfileID"
            End If


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub


    Private Sub txtProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        ' "0" means no profile. Any other text, including empty, goes to GetProfileName, which
        ' skips the lookup for empty text.
        If txtProfileID.Text <> "0" Then
            GetProfileName()
        Else
            txtProfileName.Text = "No Associated Profile"
        End If
    End Sub

    Private Sub cmdNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        ' Setting "0" raises TextChanged, which writes the same name text. The main contact list
        ' keeps its previous binding.
        txtProfileID.Text = "0"
        txtProfileName.Text = "No Associated Profile"
    End Sub

    ''' <summary>
    ''' Setting the start and due dates to now also fires their ValueChanged handlers, which copy
    ''' the values to the estimated start and original due pickers. Unchecking sets both to
    ''' 1/1/1900, and that value propagates in the same way.
    ''' </summary>
    Private Sub chkStarted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged
        If chkStarted.Checked = True Then
            dteDateStarted.Enabled = True
            dteDateDue.Enabled = True
            dteDateStarted.Value = Date.Now
            dteDateDue.Value = Date.Now
        Else
            dteDateStarted.Enabled = False
            dteDateDue.Enabled = False
            ResetDates()
        End If

    End Sub

    ''' <summary>
    ''' Unchecking calls ResetDates, which also resets the start and due dates when Started is
    ''' unchecked.
    ''' </summary>
    Private Sub chkCompleted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCompleted.CheckedChanged
        If chkCompleted.Checked = True Then
            dteDateCompleted.Enabled = True
            dteDateCompleted.Value = Date.Now
        Else
            dteDateCompleted.Enabled = False
            ResetDates()
        End If
    End Sub

    ''' <summary>
    ''' Only the name, description and notes are cleared. The profile, dropdowns, dates, custom
    ''' fields and statuses stay for the next entry.
    ''' </summary>
    Private Sub ClearForm()
        txtProjectName.Text = ""
        txtDescr.Text = ""
        txtNotesA.Text = ""
        txtNotesB.Text = ""
        txtNotesC.Text = ""

    End Sub

#End Region


    Private Sub dteDateDue_ValueChanged(sender As Object, e As EventArgs) Handles dteDateDue.ValueChanged
        ' Every change to the due date overwrites the original due date, so the two match unless
        ' the original date is changed afterwards.
        Me.dteOriginalDateDue.Value = dteDateDue.Value
    End Sub

    Private Sub dteDateStarted_ValueChanged(sender As Object, e As EventArgs) Handles dteDateStarted.ValueChanged
        ' Every change to the start date overwrites the estimated start date in the same way.
        Me.dteEstimatedStartDate.Value = dteDateStarted.Value
    End Sub

    ' if not started and not completed the dates have no meaning
    Private Sub ResetDates()
        If chkStarted.Checked = False Then
            ' "1/1/1900" reads the same whether the culture puts the day or the month first.
            dteDateStarted.Value = CDate("1/1/1900")
            dteDateDue.Value = CDate("1/1/1900")
        End If
        If chkCompleted.Checked = False Then
            dteDateCompleted.Value = CDate("1/1/1900")
        End If
    End Sub
End Class
