' A Windows Forms dialog that records hours worked on one task by one user: it logs that it was
' opened, then fills its controls from defaults or from an existing TasksUserTime row, saves
' through IG_TasksUserTime, and can email the description to the task's notification list. TaskID
' must be set before the form loads, and ID and EditMode must also be set for Update. SaveChanges
' runs before any email is built. Failures in the helpers are rethrown to the two event handlers,
' which record them through IG_Error and show the message.
Imports BelreNo

Public Class frmTaskUserTime

#Region "Properties"
    ''' <summary>
    ''' Required: Load throws while this is still 0, and it becomes txtTaskID, which SaveChanges
    ''' parses back into the saved TaskID.
    ''' </summary>
    Private mint_TaskID As Integer = 0
    Public Property TaskID() As Integer
        Get
            Return mint_TaskID
        End Get
        Set(ByVal value As Integer)
            mint_TaskID = value
        End Set
    End Property
    ''' <summary>
    ''' Key of the TasksUserTime row; GetRecord reads it only in Update mode.
    ''' </summary>
    Private mint_ID As Integer = 0
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
        End Set
    End Property
    Public Enum TaskUserTimeEditMode
        [Insert] = 0
        [Update] = 1
    End Enum
    ''' <summary>
    ''' Defaults to Insert, so a caller that only sets TaskID gets a new entry.
    ''' </summary>
    Private mobj_EditMode As TaskUserTimeEditMode = TaskUserTimeEditMode.Insert
    Public Property EditMode() As TaskUserTimeEditMode
        Get
            Return mobj_EditMode
        End Get
        Set(ByVal value As TaskUserTimeEditMode)
            mobj_EditMode = value
        End Set
    End Property
    ''' <summary>
    ''' Read by cmdSave_Click as the recipient list when the task has no usable notification
    ''' addresses; this class assigns it only through the EmailTo property.
    ''' </summary>
    Private mstr_EmailTo As String = ""
    Public Property EmailTo() As String
        Get
            Return mstr_EmailTo
        End Get
        Set(ByVal value As String)
            mstr_EmailTo = value
        End Set
    End Property
#End Region

    Private Sub frmTaskUserTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim objSetup As New Belbenix.FormSetUp
            objSetup.ApplyDefaults(Me)
            ' The check comes after ApplyDefaults, so the form still opens with defaults applied;
            ' the Catch below records the error and shows the message.
            If mint_TaskID = 0 Then Throw New Exception("Task ID Property Must Be Set.")

            ' Records the form name and task ID under the current session before any data is
            ' loaded.
            Dim dtr_activity As New IG_WC_Session_Activity
            dtr_activity.ActivityDate = System.DateTime.Now.ToString
            dtr_activity.ActivityName = Me.Name
            dtr_activity.ActivityType = "SmartClient"
            dtr_activity.FunctionName = ""
            dtr_activity.ModuleName = ""
            dtr_activity.ReportPath = ""
            dtr_activity.UniqueIDName = "TaskID"
            dtr_activity.UniqueIDValue = mint_TaskID.ToString
            dtr_activity.SessionID = sint_WC_SessionID
            dtr_activity.InsertWC_Session_Activity()

            'Load Users
            Dim objIGuser As New IG_User
            ddUser.DataSource = objIGuser.GetUsersDataTable(False, False)
            ddUser.DisplayMember = "UserName"
            ddUser.ValueMember = "UserNum"

            ' Update shows an existing entry with both append boxes cleared, so re-saving does not
            ' copy the text into the notes again; Insert defaults to appending to the internal
            ' notes only.
            If mobj_EditMode = TaskUserTimeEditMode.Update Then
                GetRecord()
                'Default the appened checkboxes to be unchecked if update
                chkInternalNotes.Checked = False
                chkExternalNotes.Checked = False
            Else
                GetDefaultValues()
                chkInternalNotes.Checked = True
                chkExternalNotes.Checked = False

            End If
        Catch ex As Exception
            Dim ierror As New IG_Error
            ierror.ErrorDate = Date.Now.ToString
            ierror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierror.StackTrace = ex.StackTrace
            ierror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ierror.InnerException = ex.InnerException.ToString
            ierror.FormName = Me.Name
            ierror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Insert-mode values: ID "0", zero hours, today's date and the signed-in user as the selected
    ''' user.
    ''' </summary>
    Private Sub GetDefaultValues()
        Try
            txtID.Text = "0"
            txtTaskID.Text = mint_TaskID.ToString
            ddHours.Text = "0.00"
            dteDate.Value = Date.Now
            ddUser.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            txtDescr.Text = ""

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the columns read here are used; ID and TaskID come from the properties, not the row. If
    ''' no row matches, the loop never runs and the controls keep their designer values.
    ''' </summary>
    Private Sub GetRecord()
        Try
            Dim igdata As New IG_Data("")
            igdata.OpenDataReader("Select * From TasksUserTime Where ID = " & mint_ID.ToString)
            Do While igdata.DataReader.Read
                txtID.Text = mint_ID.ToString
                txtTaskID.Text = mint_TaskID.ToString
                ddHours.Text = String.Format(igdata.DataReader("Hours").ToString, "0.00")
                dteDate.Value = CDate(igdata.DataReader("Date"))
                ddUser.SelectedValue = CInt(igdata.DataReader("UserNum"))
                txtDescr.Text = igdata.DataReader("Descr").ToString
            Loop
            igdata.CloseDataReader()
            igdata.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            ' The record is saved first, so an early exit later in the email path leaves the entry
            ' stored but the form open, since DialogResult is set only at the end.
            SaveChanges()

            If chkSendEmail.Checked Then
                Dim strTo As String = ""
                Dim strFrom As String = ""
                Dim strSubject As String = ""
                Dim strBody As String = ""
                Dim strTaskDescr As String = ""
                Dim strNotifyWhenComplete As String = ""

                'Get Notify Emails From Task
                Dim ig_Task As New IG_Data("")
                ig_Task.OpenDataReader("Select * From Tasks Where TaskID = " & txtTaskID.Text)
                Do While ig_Task.DataReader.Read
                    strTaskDescr = ig_Task.DataReader("Descr").ToString
                    strNotifyWhenComplete = ig_Task.DataReader("NotifyWhenComplete").ToString
                Loop
                ig_Task.CloseDataReader()
                ig_Task.Dispose()

                'If there is no 'Notify When Complete Email(s)' Listed Then Ask If User Wants To Manually Add One
                Dim index As Integer = 0
                Dim arrNotify() As String = strNotifyWhenComplete.ToLower.Split(CChar(";"))
                For index = 0 To arrNotify.Length - 1
                    If arrNotify(index).ToString.Trim <> "support@helpdesk.example" And arrNotify(index).ToString.Trim <> "" Then
                        strTo = arrNotify(index).ToString.Trim & ";" & strTo
                    End If
                Next
                ' With no usable address the user can decline, or cancel the add-address dialog;
                ' either way nothing is sent and the handler exits.
                If strTo = "" Then
                    If MessageBox.Show("There are no notification email address(es) indicated for this task.  Do you want to manually add one or more email addresses for this message?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                        Dim frm_TasksEmail As New frmTasksAddEmailAddress
                        frm_TasksEmail.ShowDialog()
                        If frm_TasksEmail.DialogResult = Windows.Forms.DialogResult.Cancel Then
                            MessageBox.Show("Email message not sent.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            strTo = mstr_EmailTo
                        End If
                    Else
                        MessageBox.Show("Email message not sent.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

                'Get the user's default signature they want to use
                Dim igdata As New IG_Data("")
                ' Looks up the current user's HTML template whose title contains "Task Signature";
                ' an empty result leaves the signature out of the body.
                Dim strSig = igdata.ExecuteScalarCommand("Select HTML From HTMLTemplates Where Title like '%Task Signature%' And Usernum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                igdata.Dispose()

                Dim objWebUtilities As New IG_WebUtilities
                strFrom = WC_ApplicationManager.ApplicationInstance.WC_Email
                ' Example: a task "Printer setup" with ID 42 gives the subject "Printer setup
                ' (TaskID=42)".
                strSubject = strTaskDescr & " (TaskID=" & txtTaskID.Text & ")"
                If strSig <> "" Then
                    ' The description, signature and closing line are joined with newlines, then
                    ' passed through AddBreakTags for the HTML body.
                    strBody = objWebUtilities.AddBreakTags(txtDescr.Text & Environment.NewLine & strSig & Environment.NewLine & "To respond to your support representative please reply to this email.")
                Else
                    strBody = objWebUtilities.AddBreakTags(txtDescr.Text & Environment.NewLine & "To respond to your support representative please reply to this email.")
                End If
                Dim objEmail As New IG_Email
                objEmail.SendEmail(strTo, strTo, strFrom, strFrom, strSubject, strBody, True, "", "", "", "")
                MessageBox.Show("Message Sent.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Reached only after the save and, when chosen, a sent email; any exception skips it,
            ' so the dialog stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim ierror As New IG_Error
            ierror.ErrorDate = Date.Now.ToString
            ierror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierror.StackTrace = ex.StackTrace
            ierror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ierror.InnerException = ex.InnerException.ToString
            ierror.FormName = Me.Name
            ierror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub SaveChanges()
        Try
            Dim iguser As New IG_TasksUserTime
            Dim strDate As String = Date.Now.ToString

            ' Dates are stored as text; DateChanged and, on insert, DateCreated share one
            ' timestamp.
            iguser.ActivityDate = dteDate.Value.ToString
            iguser.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            iguser.DateChanged = strDate
            ' A newline and a line of "=" characters follow the description in the saved text.
            iguser.Descr = txtDescr.Text & Environment.NewLine & "==============================" & Environment.NewLine
            ' Non-numeric hours text makes CDec throw; the error reaches cmdSave_Click, which
            ' reports it, and nothing is saved.
            iguser.Hours = CDec(ddHours.Text)
            iguser.TaskID = CInt(txtTaskID.Text)
            iguser.Usernum = CInt(ddUser.SelectedValue)
            ' The flags are only ever set to True here; an unchecked box leaves the object's own
            ' value in place.
            If chkInternalNotes.Checked Then iguser.AppendDescriptionToInternalNotes = True
            If chkExternalNotes.Checked Then iguser.AppendDescriptionToExternalNotes = True
            Select Case mobj_EditMode
                Case TaskUserTimeEditMode.Insert
                    iguser.DateCreated = strDate
                    iguser.InsertTasksUserTime(Nothing, Nothing)
                Case TaskUserTimeEditMode.Update
                    ' Update takes the key from txtID, which GetRecord filled from the ID
                    ' property.
                    iguser.ID = CInt(txtID.Text)
                    iguser.UpdateTasksUserTime()
                Case Else
                    Throw New Exception("Edit Mode Not Valid")
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without saving; the caller sees Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
