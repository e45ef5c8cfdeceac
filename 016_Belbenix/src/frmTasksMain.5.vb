' Holds the task form's event handlers that keep the current row of the bound Tasks table
' (DsTasks1 table 0) in step with its check boxes, date pickers and dropdowns. They also fill the
' related-contacts dropdown and open lookup, insert, contact and browser windows. The current row
' is found by using the "Tasks" binding position as an index into the table's rows, so these
' handlers agree with the screen only while the bound list keeps table order. Check-box Click
' handlers push control values into that row or restore the row's Original values.
' ClosedTaskNotifyRoutine then compares Original and Current versions to find newly closed tasks,
' so it must run before the table's changes are accepted.
Option Strict Off
Imports System.Web
Imports Telerik.Windows.Controls
Imports Belbenix.TextBox

Partial Public Class frmTasksMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Visits every task row. The contact step and the e-mail step are checked separately. A row
    ''' whose ProfileID is 0 can still get an e-mail, and a row with CreateContactOnClose off can
    ''' still get one too, as long as its Closed value went from False to True.
    ''' </summary>
    Private Sub ClosedTaskNotifyRoutine()
        Dim row As DataRow
        For Each row In DsTasks1.Tables(0).Rows
            ' Deleted rows have no Current version and are skipped here, because reading Current
            ' values from them would throw.
            If row.HasVersion(DataRowVersion.Current) Then
                'Alerts RE: Creating backup contact for completed tasks.
                If CInt(row.Item("ProfileID")) > 0 Then

                    ' A task counts as newly closed only when its Original Closed value (as loaded
                    ' or last accepted) is False and its Current value is True. A task that was
                    ' already closed on load is never processed again.
                    Dim blnCreateContact As Boolean = CBool(row.Item("CreateContactOnClose", DataRowVersion.Current))
                    Dim blnOrgClosed As Boolean = CBool(row.Item("Closed", DataRowVersion.Original))
                    Dim blnNewClosed As Boolean = CBool(row.Item("Closed", DataRowVersion.Current))

                    'Ensure current record is closed, create contact and record has been closed since load
                    If blnCreateContact And blnOrgClosed = False And blnNewClosed = True Then


                        Dim strTalkedWith() As String = row.Item("NotifyWhenComplete").ToString.Trim.Split(";".ToCharArray)
                        Dim strTalkedWithValue As String = GetTalkedWithValue(strTalkedWith, CInt(row.Item("ProfileID")))

                        ' The contact is dated today and is attributed to the signed-in
                        ' application user. Its type is empty, its hours are zero and its reminder
                        ' date is fixed at 01/01/1900. The task description becomes the subject
                        ' and the public notes become the body.
                        Dim oContact As New Belbenix.IG_Contact
                        oContact.ContactDate = Date.Today.ToShortDateString
                        oContact.ContactDescription = row.Item("PublicNotes").ToString
                        oContact.Contactee = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                        oContact.ContactType = ""
                        oContact.ProfileID = CInt(row.Item("ProfileID"))
                        oContact.TalkedWith = strTalkedWithValue
                        oContact.Subject = row.Item("Descr").ToString
                        oContact.Hours = 0
                        oContact.ReminderDate = "01/01/1900"
                        oContact.InsertContact(Nothing, Nothing)
                    End If
                End If

                'Email Alerts RE: Notifying Customers when tasks are complete.
                If CBool(row.Item("Closed", DataRowVersion.Current)) = True And CBool(row.Item("Closed", DataRowVersion.Original)) = False Then
                    ' The notify list is trimmed only for this emptiness test. The untrimmed text
                    ' is what goes into the e-mail's TO box.
                    If Trim(row.Item("NotifyWhenComplete").ToString) <> "" Then
                        '-- Create the form.
                        Dim objUtils As New IG_WebUtilities

                        Dim oEmailMessageForm As New Belbenix.frmTaskClosed
                        ' The survey link is built from the web root, mstr_WebsiteRootFolder and
                        ' the page path, with the task ID as the TID query value. For example,
                        ' TaskID 42 ends in "TaskResolutionSurvey.aspx?TID=42".
                        Dim strURL As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/_CustomPages/WELRANO/TaskResolutionSurvey.aspx?TID=" & row.Item("TaskID").ToString
                        Dim strSurveyFooterHTML As String = "We hope you're satisfied with the resolution.  Please click <a href='" & strURL & "'>here</a> and take a moment to rate your experience with BelbeNix Support."

                        oEmailMessageForm.txtTO.Text = row.Item("NotifyWhenComplete").ToString
                        ' With the survey box checked, the body is HTML: the parts are separated
                        ' by <p>, the survey link is added, and the public notes pass through
                        ' AddBreakTags. Otherwise the body is plain text with blank lines between
                        ' description and notes, and it has no survey link.
                        If chkAddClosedTaskSurvey.Checked Then
                            oEmailMessageForm.IsHTML = True
                            oEmailMessageForm.txtMessage.Text = "The following task has been completed:<p>" & row.Item("Descr").ToString & "<p>" & strSurveyFooterHTML & "<p>" & objUtils.AddBreakTags(row.Item("PublicNotes").ToString)
                        Else
                            oEmailMessageForm.txtMessage.Text = "The following task has been completed:" & vbCrLf & vbCrLf & row.Item("Descr").ToString & vbCrLf & vbCrLf & row.Item("PublicNotes").ToString
                        End If
                        ' The project suffix comes from the form's txtProjectID, not from the row,
                        ' so every closed row in one pass gets the same suffix. It stays empty
                        ' when the box is blank or no project matches; if several rows come back,
                        ' the last one wins.
                        Dim strProjectName As String = ""
                        Try
                            If txtProjectID.Text <> "" Then
                                Dim strTemp As String = ""
                                ' SqlCommand1 and SqlConnection1 are shared with other code on the
                                ' form. The connection is closed first so that Open below does not
                                ' fail on a connection that is already open, and the parameters
                                ' are cleared so that ones left by earlier queries are not sent.
                                If Me.SqlConnection1.State = ConnectionState.Open Then
                                    Me.SqlConnection1.Close()
                                End If
                                Me.SqlCommand1.CommandText = "Select ProjectName from Project Where ProjectID = @ProjectID"
                                Me.SqlCommand1.Parameters.Clear()
                                Me.SqlCommand1.Parameters.AddWithValue("@ProjectID", txtProjectID.Text)
                                Me.SqlConnection1.Open()
                                ' The connection stays open after the reader closes. The state
                                ' check above closes it the next time this block runs.
                                Dim reader2 As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader
                                While reader2.Read
                                    strProjectName = " - Related to the " & reader2.Item("ProjectName").ToString & " project."
                                End While
                                reader2.Close()
                            End If
                        Catch ex As Exception
                            Throw ex
                        End Try

                        Me.Cursor = Cursors.WaitCursor
                        ' For example, TaskID 42 with project "Alpha" gives "Task Completed -
                        ' (TaskID=42) - Related to the Alpha project.".
                        oEmailMessageForm.txtSubject.Text = "Task Completed - (TaskID=" & row.Item("TaskID").ToString & ")" & strProjectName
                        oEmailMessageForm.lblTaskID.Text = "Task ID " & row.Item("TaskID").ToString
                        oEmailMessageForm.cmdSend.Focus()
                        ' ShowDialog blocks, so when several tasks were closed their e-mail forms
                        ' appear one after another. The loop moves to the next row only after each
                        ' form is dismissed.
                        oEmailMessageForm.ShowDialog()

                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the task browser without blocking, as an MDI child of this form's parent. The browser
    ''' is made a child after it is shown.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myForm As New frmTasksBrowser
        myForm.Show()
        myForm.MdiParent = Me.MdiParent
        myForm.WindowState = FormWindowState.Maximized
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the profile browser modally, in single-select lookup mode. Each returned ID is written
    ''' to txtProfileID in turn, so the last one wins, and an empty list leaves the box unchanged.
    ''' Changing the text raises txtProfileID_TextChanged, which reloads the contacts dropdown.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myForm As New frmProfilesBrowser
        myForm.IsLookUpForm = True
        myForm.MultipleProfilesToReturn = False
        myForm.ShowDialog()
        Dim myArray As System.Collections.ArrayList
        myArray = myForm.ReturnProfileIDs
        Dim Row As Object
        Dim tempStr As New Object
        For Each tempStr In myArray
            Row = tempStr
            Me.txtProfileID.Text = Row.ToString
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the task-insert form maximized inside the same MDI parent, leaving this form as it is.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myForm As New frmTasksInsert
        myForm.MdiParent = Me.MdiParent
        myForm.WindowState = FormWindowState.Maximized
        myForm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills txtProfileName from the Profile table's ASF column, but only when tasks are loaded and
    ''' a profile ID is entered. The ID passes through CInt before it is joined into the SQL, so
    ''' text such as "12" is sent as the number 12, and non-numeric text throws. A blank result is
    ''' shown as "No Associated Profile".
    ''' </summary>
    Private Sub GetProfileName()
        Try
            If DsTasks1.Tables(0).Rows.Count > 0 Then
                If Me.txtProfileID.Text <> "" Then
                    Dim myDB As New IG_Data("")
                    Dim ProfileID As Integer = CInt(Me.txtProfileID.Text)
                    Me.txtProfileName.Text = myDB.ExecuteScalarCommand("Select ASF from Profile Where ProfileID = " & ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    myDB.Dispose()
                    If Me.txtProfileName.Text.Trim = "" Then Me.txtProfileName.Text = "No Associated Profile"
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-column (ReportName, ProfileID) source for ddProfileContact from the profile's
    ''' related profiles, grouped by RelationTypeID: 52 is an ad sales prospect, 5 or 6 is a former
    ''' employee, and anything else is active. For example, relations A (type 1), B (type 52) and C
    ''' (type 6) give: None(0), A, the prospects header(-1), B, the former-employees header(-1), C.
    ''' </summary>
    Private Sub GetProfileContacts(ByVal intProfileID As Integer)
        Try
            Dim myTable As New System.Data.DataTable
            Dim myNewTable As New System.Data.DataTable
            Dim objRelation As New IG_ProfileRelation

            Dim dcCustomer As DataColumn = New DataColumn("ReportName", GetType(System.String))
            Dim dcProfileID As DataColumn = New DataColumn("ProfileID", GetType(System.Int32))

            myNewTable.Columns.Add(dcCustomer)
            myNewTable.Columns.Add(dcProfileID)

            myTable = objRelation.GetRelatedProfiles(intProfileID)

            Dim ActiveRecords As New ArrayList
            Dim ADSalesProspectRecords As New ArrayList
            Dim InactiveRecords As New ArrayList
            ' The first pass only sorts ProfileIDs into the three groups. The output rows are
            ' built afterwards, so every active entry comes before any prospect or former-employee
            ' entry, whatever order the related table has.
            For Each row As DataRow In myTable.Rows
                If CInt(row.Item("RelationTypeID")) = 52 Then
                    ADSalesProspectRecords.Add(row.Item("ProfileID"))
                ElseIf CInt(row.Item("RelationTypeID")) = 6 Or CInt(row.Item("RelationTypeID")) = 5 Then
                    InactiveRecords.Add(row.Item("ProfileID"))
                Else
                    ActiveRecords.Add(row.Item("ProfileID"))
                End If
            Next

            ' The "None" row with value 0 is always first, even when there are no related
            ' profiles. That matches the 0 that cmdNone writes into txtProfileID.
            Dim drDefaultRow As DataRow = myNewTable.NewRow
            drDefaultRow(0) = "None"
            drDefaultRow(1) = 0
            myNewTable.Rows.Add(drDefaultRow)

            'Get the active records list
            If ActiveRecords.Count > 0 Then
                ' Each grouped ID is matched back to rows by ProfileID across the whole related
                ' table, and the display name is copied from there. Entries within a group keep
                ' the related table's row order.
                For Each profileID As Object In ActiveRecords
                    For Each row As DataRow In myTable.Rows
                        If CInt(profileID) = CInt(row.Item("ProfileID")) Then
                            Dim dr As DataRow = myNewTable.NewRow
                            dr(0) = row.Item("ReportName")
                            dr(1) = row.Item("ProfileID")
                            myNewTable.Rows.Add(dr)
                        End If
                    Next
                Next
            End If

            If ADSalesProspectRecords.Count > 0 Then
                Dim drADRow As DataRow = myNewTable.NewRow
                drADRow(0) = "----AD SALES PROSPECTS----"
                ' Header rows carry -1, which is different from the None row's 0. A header appears
                ' only when its group has at least one entry.
                drADRow(1) = -1
                myNewTable.Rows.Add(drADRow)
                For Each profileID As Object In ADSalesProspectRecords
                    For Each row As DataRow In myTable.Rows
                        If CInt(profileID) = CInt(row.Item("ProfileID")) Then
                            Dim dr As DataRow = myNewTable.NewRow
                            dr(0) = row.Item("ReportName")
                            dr(1) = row.Item("ProfileID")
                            myNewTable.Rows.Add(dr)
                        End If
                    Next
                Next
            End If

            If InactiveRecords.Count > 0 Then
                Dim drInactiveRow As DataRow = myNewTable.NewRow
                drInactiveRow(0) = "----FORMER EMPLOYEES----"
                drInactiveRow(1) = -1
                myNewTable.Rows.Add(drInactiveRow)
                For Each profileID As Object In InactiveRecords
                    For Each row As DataRow In myTable.Rows
                        If CInt(profileID) = CInt(row.Item("ProfileID")) Then
                            Dim dr As DataRow = myNewTable.NewRow
                            dr(0) = row.Item("ReportName")
                            dr(1) = row.Item("ProfileID")
                            myNewTable.Rows.Add(dr)
                        End If
                    Next
                Next
            End If

            ' DataSource is set before DisplayMember and ValueMember, so the dropdown shows
            ' ReportName and its SelectedValue returns the ProfileID (or 0/-1 for the None and
            ' header rows).
            Me.ddProfileContact.DataSource = myNewTable
            Me.ddProfileContact.DisplayMember = "ReportName"
            Me.ddProfileContact.ValueMember = "ProfileID"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The contacts dropdown reloads on every text change, including those made during the initial
    ''' load. The profile name and sales opportunities refresh only after mbol_IntialLoad is False.
    ''' CInt here throws if the box holds blank or non-numeric text.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        'Get the contacts connected to this profile and populate the dd
        GetProfileContacts(CInt(Me.txtProfileID.Text))

        If mbol_IntialLoad = False Then
            Me.GetProfileName()
            Me.GetSalesOpportunities()
        End If
    End Sub

    ''' <summary>
    ''' Writing "0" raises TextChanged, which reloads the contacts dropdown. The name is set
    ''' afterwards, so "No Associated Profile" is what remains on screen.
    ''' </summary>
    Private Sub cmdNoProfileID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        Me.txtProfileID.Text = "0"
        Me.txtProfileName.Text = "No Associated Profile"
    End Sub

    ''' <summary>
    ''' Acts only when the user answers Yes. The message returned by DeleteTask is shown, the task
    ''' list is reloaded with GetTasks(0), and the form then closes if no tasks remain.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MessageBox.Show("Are you sure you want to delete the current task?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning).ToString = "Yes" Then
            Dim oTask As New IG_Task
            oTask.TaskID = CInt(Me.txtTaskID.Text)
            MessageBox.Show(oTask.DeleteTask(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.GetTasks(0)
            CheckIfDatasetHasRecords()
        End If
    End Sub
    ''' <summary>
    ''' Closes the form when the Tasks table has no rows. It is called after a delete and reload.
    ''' </summary>
    Private Sub CheckIfDatasetHasRecords()
        If Me.DsTasks1.Tables(0).Rows.Count = 0 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged only switches which controls are enabled. It fires for binding and code
    ''' changes as well as clicks, while the matching Click handler is the one that writes to the
    ''' row.
    ''' </summary>
    Private Sub chkReminder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReminder.CheckedChanged
        If Me.chkReminder.Checked = True Then
            Me.dteReminderDate.Enabled = True
        Else
            Me.dteReminderDate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A CheckBox's Checked value has already flipped when Click fires. Checking stamps the
    ''' reminder with now and writes every tracked field; unchecking restores the reminder fields.
    ''' </summary>
    Private Sub chkReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReminder.Click
        If Me.chkReminder.Checked = True Then
            Me.dteReminderDate.Value = Date.Now
            EditConfirmedStartedReminderAndClosedFields()
        Else
            UndoReminderFields()
        End If
    End Sub

    Private Sub chkConfirmed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirmed.CheckedChanged
        If Me.chkConfirmed.Checked = True Then
            Me.dteDateConfirmed.Enabled = True
            Me.ddConfirmedBy.Enabled = True
        Else
            Me.dteDateConfirmed.Enabled = False
            Me.ddConfirmedBy.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking stamps the confirm date with now and the confirmer with the signed-in user number,
    ''' then writes the row. Unchecking restores the row's Original confirm values.
    ''' </summary>
    Private Sub chkConfirmed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirmed.Click
        If Me.chkConfirmed.Checked = True Then
            Me.dteDateConfirmed.Value = Date.Now
            Me.ddConfirmedBy.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
            EditConfirmedStartedReminderAndClosedFields()
        Else
            UndoConfirmedFields()
        End If
    End Sub

    Private Sub chkStarted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStarted.CheckedChanged
        If Me.chkStarted.Checked = True Then
            Me.dteDateStarted.Enabled = True
            Me.ddStartedBy.Enabled = True
        Else
            Me.dteDateStarted.Enabled = False
            Me.ddStartedBy.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the confirm box: checking stamps the start date and starter, and unchecking
    ''' restores the row's Original start values.
    ''' </summary>
    Private Sub chkStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStarted.Click
        If Me.chkStarted.Checked = True Then
            Me.dteDateStarted.Value = Date.Now
            Me.ddStartedBy.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
            EditConfirmedStartedReminderAndClosedFields()
        Else
            UndoStartedFields()
        End If
    End Sub

    Private Sub chkClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClosed.CheckedChanged
        Try
            If Me.chkClosed.Checked = True Then
                Me.dteDateClosed.Enabled = True
                Me.ddClosedBy.Enabled = True
            Else
                Me.dteDateClosed.Enabled = False
                Me.ddClosedBy.Enabled = False
            End If
        Catch iex As Exception
            Throw iex
        End Try

    End Sub

    ''' <summary>
    ''' Checking stamps the close date and closer. Once the row's Closed value goes from False to
    ''' True, ClosedTaskNotifyRoutine treats the task as newly closed.
    ''' </summary>
    Private Sub chkClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClosed.Click
        If Me.chkClosed.Checked = True Then
            Me.dteDateClosed.Value = Date.Now
            Me.ddClosedBy.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
            EditConfirmedStartedReminderAndClosedFields()
        Else
            UndoClosedFields()
        End If
    End Sub

    ''' <summary>
    ''' Writes the check box's current state (False after an uncheck). The date and user are set
    ''' back to the row's Original values, so they revert to what was loaded rather than being
    ''' cleared. BeginEdit and EndEdit apply the changes as a single edit.
    ''' </summary>
    Public Sub UndoConfirmedFields()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).BeginEdit()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Confirmed") = chkConfirmed.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedDate") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedDate", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedBy") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedBy", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).EndEdit()
    End Sub

    ''' <summary>
    ''' Restores the start date and starter from the row's Original version, and keeps Started equal
    ''' to the check box.
    ''' </summary>
    Public Sub UndoStartedFields()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).BeginEdit()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Started") = chkStarted.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateStarted") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateStarted", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("StartedBy") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("StartedBy", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).EndEdit()
    End Sub

    ''' <summary>
    ''' Restores only the reminder date from the Original version. ReminderFlag follows the check
    ''' box.
    ''' </summary>
    Public Sub UndoReminderFields()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).BeginEdit()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ReminderFlag") = chkReminder.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Reminder") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Reminder", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).EndEdit()
    End Sub

    ''' <summary>
    ''' Restores the close user and date from the Original version. Because Closed follows the
    ''' unchecked box, an unclose before notification means the task is no longer seen as newly
    ''' closed.
    ''' </summary>
    Public Sub UndoClosedFields()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).BeginEdit()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Closed") = chkClosed.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ClosedBy") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ClosedBy", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateClosed") = DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateClosed", DataRowVersion.Original)
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).EndEdit()
    End Sub

    ''' <summary>
    ''' Copies all four groups (closed, reminder, started, confirmed) from their controls into the
    ''' current row at once, not just the group that was clicked. Any control value shown but not
    ''' yet bound is committed too.
    ''' </summary>
    Public Sub EditConfirmedStartedReminderAndClosedFields()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).BeginEdit()
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Closed") = chkClosed.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ClosedBy") = Me.ddClosedBy.SelectedValue
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateClosed") = Me.dteDateClosed.Value
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ReminderFlag") = chkReminder.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Reminder") = Me.dteReminderDate.Value
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Started") = chkStarted.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateStarted") = Me.dteDateStarted.Value
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("StartedBy") = Me.ddStartedBy.SelectedValue
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Confirmed") = chkConfirmed.Checked
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedDate") = Me.dteDateConfirmed.Value
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedBy") = Me.ddConfirmedBy.SelectedValue
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).EndEdit()
    End Sub

    ''' <summary>
    ''' Encrypts the profile ID text with IG_Encryption and passes it as the PID query value of the
    ''' client start page URL. Process.Start hands that URL to the system's default handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            'Open the client start page for this profile
            Dim objEncrypt As New IG_Encryption
            Dim strProfileID As String
            strProfileID = objEncrypt.Encrypt(Me.txtProfileID.Text)

            Dim strAddress As String = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCTasks/ClientStart.aspx?PID=" & strProfileID
            Process.Start(strAddress)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Throw ex
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub lnkProfileID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProfileID.LinkClicked
        '-----------------------------------------------------------------------------------------------------------------
        'Open the company associated with this profile as long as there is a profile associated with it
        '-----------------------------------------------------------------------------------------------------------------
        Me.Cursor = Cursors.WaitCursor
        ' A blank ID or "0" means the task has no profile, so nothing is opened. Any other value
        ' must convert with CInt.
        If Me.txtProfileID.Text.Trim <> "" And Me.txtProfileID.Text <> "0" Then
            Dim oProfile As New IG_Profile
            oProfile.AddProfileToProfileMainForm(CInt(Me.txtProfileID.Text), True, -1)
            oProfile = Nothing
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckProfileID()

    End Sub

    ''' <summary>
    ''' The date is sent through ToShortDateString and back through CDate, which keeps the day and
    ''' drops the time. For example, a value with a 14:30 time is stored as the same day at
    ''' midnight. The text is parsed back under the same current culture.
    ''' </summary>
    Private Sub dteDateDue_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateDue.Leave
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateDue") = CDate(dteDateDue.Value.ToShortDateString)
    End Sub

    ''' <summary>
    ''' The reminder date is truncated to the day in the same way as the due date before it is
    ''' written into the row.
    ''' </summary>
    Private Sub dteReminderDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteReminderDate.Leave
        'Need to force the Bound column to register this change
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("Reminder") = CDate(dteReminderDate.Value.ToShortDateString)
    End Sub

    Private Sub dteDateConfirmed_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateConfirmed.Leave
        'Need to force the Bound column to register this change
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("ConfirmedDate") = CDate(dteDateConfirmed.Value.ToShortDateString)
    End Sub

    Private Sub dteDateStarted_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateStarted.Leave
        'Need to force the Bound column to register this change
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateStarted") = CDate(dteDateStarted.Value.ToShortDateString)
    End Sub

    Private Sub dteDateClosed_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateClosed.Leave
        'Need to force the Bound column to register this change
        DsTasks1.Tables(0).Rows(Me.BindingContext(DsTasks1, "Tasks").Position).Item("DateClosed") = CDate(dteDateClosed.Value.ToShortDateString)
    End Sub

    ''' <summary>
    ''' CInt throws on blank or non-numeric text. An ID that fails IsValidProjectID is replaced with
    ''' "0" and the user is told.
    ''' </summary>
    Private Sub txtProjectID_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProjectID.Leave
        'test for project validity
        Dim oproject As New IG_Project
        If oproject.IsValidProjectID(CInt(Me.txtProjectID.Text)) = False Then
            Me.txtProjectID.Text = "0"
            System.Windows.Forms.MessageBox.Show("The Project ID you entered is not valid", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
        oproject = Nothing
    End Sub

    ''' <summary>
    ''' The CreateContactOnClose flag is written into the row when the check box loses focus.
    ''' ClosedTaskNotifyRoutine reads this flag from the row's Current version.
    ''' </summary>
    Private Sub chkCreateContact_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateContact.Leave
        Me.DsTasks1.Tables(0).Rows(Me.BindingContext(Me.DsTasks1, "Tasks").Position).Item("CreateContactOnClose") = Me.chkCreateContact.Checked
    End Sub

    ''' <summary>
    ''' Opens the new-contact form prefilled with this task's ID, its profile ID and the project
    ''' chosen in ddProject. CInt throws if nothing is selected there.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim objNewContact As New frmContactsInsert

        objNewContact.MdiParent = Me.MdiParent
        objNewContact.WindowState = FormWindowState.Maximized
        objNewContact.txtTaskID.Text = txtTaskID.Text
        objNewContact.txtProfileID.Text = Me.txtProfileID.Text
        objNewContact.ProjectID = CInt(Me.ddProject.SelectedValue)
        objNewContact.ShowInSelvaTix()

    End Sub

    ''' <summary>
    ''' Collects the ContactId of each selected Xceed grid row into an SQL IN list; for example, IDs
    ''' 3 and 8 give "(3, 8)". The string starts as Nothing, which VB's = treats as equal to "", so
    ''' the first ID takes the opening parenthesis.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim strContactIDString As String
        For Each row As Xceed.Grid.DataRow In dgContacts.DataRows
            If row.IsSelected = True Then
                If strContactIDString = "" Then
                    strContactIDString = "(" & row.Cells("ContactId").Value.ToString
                Else
                    strContactIDString = strContactIDString & ", " & row.Cells("ContactId").Value.ToString
                End If
            End If
        Next
        strContactIDString = strContactIDString & ")"

        ' The contacts form receives the built SELECT text in txtSQLText and is shown maximized
        ' with this form's ParentForm as its MDI parent.
        Dim myForm As New frmContactsMain
        myForm.MdiParent = Me.ParentForm
        myForm.WindowState = FormWindowState.Maximized
        myForm.txtSQLText.Text = "Select * From Contact Where ContactID in " & strContactIDString
        myForm.ShowInSelvaTix()


    End Sub


End Class
