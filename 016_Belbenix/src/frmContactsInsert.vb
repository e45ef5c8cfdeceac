' Records one contact with a profile and can also create a follow-up reminder task and open a
' sales-opportunity form. On load, GetSetUp applies form defaults and fills the project, contact
' type, user and task type lists. It also hides the task and project controls that the license
' does not cover. Picking a profile writes its ID into txtProfileID, whose change handler loads
' the profile's details and related profiles through the shared SqlConnection1 and SqlCommand1.
' The reminder checkbox, date picker and reminder text box keep each other in step, with 1/1/1900
' meaning no reminder. Saving inserts the contact first, then the task using the new contact's ID,
' and closing refreshes other open forms.
Imports System.Data.SqlClient
Imports BelreNo
Public Class frmContactsInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Project to preselect. GetSetUp reads it once during Load, so it must be set before the form
    ''' is shown; 0 means no preselection.
    ''' </summary>
    Dim mint_ProjectID As Integer = 0

    Public Property ProjectID() As Integer
        Get
            Return mint_ProjectID
        End Get
        Set(value As Integer)
            mint_ProjectID = value
        End Set
    End Property
#Region "Setup Form"

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Handles Closed, so it runs after every close, whether by save, cancel or done. It finds open
    ''' forms by name and casts them to their form types to reload their contact, task or
    ''' child-record data.
    ''' </summary>
    Private Sub frm_Close(sender As Object, e As EventArgs) Handles MyBase.Closed
        Dim frm As Form
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmProfilesMain" Then
                CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If

            If frm.Name = "frmStartUp" Then
                CType(frm, frmStartUp).GetTasks()
            End If

            If frm.Name = "frmTasksMain" Then
                CType(frm, frmTasksMain).GetContacts()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The project list is bound before SelectedValue is set, because setting SelectedValue on an
    ''' unbound list would select nothing.
    ''' </summary>
    Friend Sub GetSetUp()
        Dim co_Form As FormSetUp

        'Apply Defaults
        co_Form = New FormSetUp()
        co_Form.ApplyDefaults(Me)

        txtContactee.Text = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' This text change makes txtReminderDate_TextChanged tick chkReminderDate. The next line
        ' unticks it, and CheckedChanged then writes 1/1/1900 and disables the task controls, so
        ' the form opens with no reminder.
        txtReminderDate.Text = Date.Now.ToString
        chkReminderDate.Checked = False

        Dim proj As New IG_Project
        ' GetProfileName repeats this call with the chosen profile ID in place of 0.
        ddProject.DataSource = proj.GetProjectsDataTable(True, False, 0)
        ddProject.DisplayMember = "ProjectName"
        ddProject.ValueMember = "ProjectID"


        If mint_ProjectID <> 0 Then
            ddProject.SelectedValue = mint_ProjectID
        End If

        Dim licenseManager As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()

        ' Without the tasks license the reminder group is hidden, so chkReminderDate stays
        ' unticked and no task is created on save.
        If licenseManager.HasTasks = False Then
            GroupBox2.Visible = False
        End If

        If licenseManager.HasProjects = False Then
            ddProject.Visible = False
            Label9.Visible = False
        End If

        'Version Specific Enhancements

        GetContactTypes()
        GetUsers()
        GetTaskTypes()

        ActivateVersionSpecificFeatures()
    End Sub

    ''' <summary>
    ''' Runs last so the standard-version checkbox handling applies after all other setup is done.
    ''' </summary>
    Private Sub ActivateVersionSpecificFeatures()
        Try
            Dim co_Verison As New IG_Version()

            If IG_Version.IsStandardVersion Then
                co_Verison.DisableCheckboxForStandardVersionIfNecessary(chkCreateSales)
                co_Verison.DisableCheckboxForStandardVersionIfNecessary(chkReminderDate)
            End If

        Catch exError As Exception
            Throw exError
        End Try
    End Sub

    ''' <summary>
    ''' The None row with UserNum 0 is added before the fill, so it comes first. On save,
    ''' ddUser.SelectedValue is cast to an integer, so None gives 0.
    ''' </summary>
    Friend Sub GetUsers()
        'Fills a Dataset of Current UserNames
        Dim dr As DataRow
        Dim co_Data As IG_Data
        Dim sqlQuery As String = "Select " &
            "UserName, UserNum " &
            "From Users Where Inactive = 0 Order by Username ASC"

        Try

            'Clear DataSet and then add row for none
            DsUserPickList1.Clear()
            ' Clear empties the dataset, so repeated calls do not pile up rows.
            dr = DsUserPickList1.Tables(0).NewRow
            dr("UserNum") = 0
            dr("UserName") = "None"
            DsUserPickList1.Tables(0).Rows.Add(dr)


            co_Data = New IG_Data("")
            Dim sqlAdapter As SqlDataAdapter = co_Data.GetDataAdapter(sqlQuery, Nothing, Nothing, CommandType.Text, Nothing)
            sqlAdapter.Fill(DsUserPickList1.Tables(0))
            co_Data.Dispose()


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Task types are added as plain strings, and the first one is selected so a reminder task has
    ''' a type whenever any exist.
    ''' </summary>
    Friend Sub GetTaskTypes()
        Dim sqlTaskType As String = "Select TaskType From TaskType Order By TaskType ASC"
        Dim co_Data As IG_Data

        Try
            co_Data = New IG_Data("")
            co_Data.OpenDataReader(sqlTaskType)

            While co_Data.DataReader.Read()
                ddTaskType.Items.Add(co_Data.DataReader.GetString(0))
            End While

            co_Data.CloseDataReader()
            co_Data.Dispose()

            If ddTaskType.Items.Count > 0 Then
                ddTaskType.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Screen Specific Events"
    ''' <summary>
    ''' The text box holds the value that is saved, and the picker mirrors it. A date later than
    ''' 1/2/1900 counts as a real reminder. A date on or before it, such as the 1/1/1900 written on
    ''' untick, disables the picker and resets it to today. Text that is not a date is ignored.
    ''' </summary>
    Private Sub txtReminderDate_TextChanged(sender As Object, e As EventArgs) Handles txtReminderDate.TextChanged
        If IsDate(txtReminderDate.Text) Then
            If CDate(txtReminderDate.Text) > CDate("1/2/1900") Then
                dteReminderDate.Enabled = True
                ' Setting Value raises dteReminderDate_ValueChanged, which rewrites this text as a
                ' short date and re-enters this handler. A date with a time becomes the date
                ' alone, and the cycle ends once the text stops changing.
                dteReminderDate.Value = CDate(txtReminderDate.Text)

                dteReminderDate.Text = txtReminderDate.Text
                chkReminderDate.Checked = True

            Else
                dteReminderDate.Enabled = False
                dteReminderDate.Value = DateTime.Today
                dteReminderDate.Text = DateTime.Today.ToShortDateString
                chkReminderDate.Checked = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking copies the picker's date into the text, and unticking writes the 1/1/1900 marker
    ''' that TextChanged treats as no reminder. Task type and user can be edited only while ticked,
    ''' because a task is created only then.
    ''' </summary>
    Private Sub chkReminderDate_CheckedChanged(sender As Object, e As EventArgs) Handles chkReminderDate.CheckedChanged
        If chkReminderDate.Checked Then
            dteReminderDate.Enabled = True
            txtReminderDate.Text = dteReminderDate.Value.ToShortDateString
            ddTaskType.Enabled = True
            ddUser.Enabled = True
        Else
            dteReminderDate.Enabled = False
            txtReminderDate.Text = CDate("1/1/1900").ToShortDateString
            ddTaskType.Enabled = False
            ddUser.Enabled = False
        End If
    End Sub

    Private Sub dteReminderDate_ValueChanged(sender As Object, e As EventArgs) Handles dteReminderDate.ValueChanged
        txtReminderDate.Text = dteReminderDate.Value.ToShortDateString
    End Sub

    ''' <summary>
    ''' The browser is given this form's name and the txtProfileID control name, with single
    ''' selection, as the target for the chosen profile.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(sender As Object, e As EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor

        Dim fromProfileBrowser As New frmProfilesBrowser
        fromProfileBrowser.MdiParent = Me.MdiParent
        fromProfileBrowser.WindowState = FormWindowState.Maximized

        fromProfileBrowser.CallingFormsName = "frmContactsInsert"
        fromProfileBrowser.CallingFormsControlToPopulate = "txtProfileID"
        fromProfileBrowser.MultipleProfilesToReturn = False


        fromProfileBrowser.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order of steps: confirm, validate profile and contact type, insert the contact, then the
    ''' optional task and sales form, then close. Any exception is logged and shown, and the form
    ''' stays open.
    ''' </summary>
    Private Sub cmdSave_Click_1(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        Dim co_Contact As IG_Contact
        Dim co_Task As IG_Task
        Dim bln_InsertTask As Boolean = False

        Try
            ' Only a Yes answer continues; No leaves the form open and unchanged.
            If MessageBox.Show("Are you sure you want to save this Contact?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
                ' Only the literal "0" is caught here. Other non-numeric text fails in CInt below
                ' and goes to the Catch block.
                If txtProfileID.Text = "0" Then
                    MessageBox.Show("You must set a Profile ID", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                If Trim(ddContactType.Text) = "" Then
                    MessageBox.Show("You must set a Contact Type", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                co_Contact = New IG_Contact

                With co_Contact
                    .ContactDate = dteContactDate.Value.ToString
                    .ContactDescription = txtDescr.Text
                    .Contactee = txtContactee.Text
                    .ContactType = ddContactType.Text
                    .ProfileID = CInt(txtProfileID.Text)
                    .TalkedWith = ddTalkedWith.Text
                    .Subject = txtSubject.Text
                    ' Hours must be numeric text, or CDec throws into the Catch block.
                    .Hours = CDec(txtHours.Text)
                    .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    .SalesID = CInt(txtSalesID.Text)
                    .TaskID = CInt(txtTaskID.Text)
                    .ProjectID = CInt(ddProject.SelectedValue)
                    If chkPublic.Checked = True Then
                        .IsPublic = 1
                    Else
                        .IsPublic = 0
                    End If

                    ' The tick decides both the reminder date stored on the contact and whether a
                    ' task is created. The 01/01/1900 value matches the no-reminder marker used by
                    ' the checkbox handler.
                    If chkReminderDate.Checked Then
                        .ReminderDate = txtReminderDate.Text
                        bln_InsertTask = True
                    Else
                        .ReminderDate = "01/01/1900"
                    End If

                    ' The contact is inserted before the task because the task reads .ContactID
                    ' from this object afterwards.
                    .InsertContact(Nothing, Nothing)

                    MessageBox.Show("Contact Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' If the task insert fails, the contact is already saved; the Catch block
                    ' reports the error and the form stays open.
                    If bln_InsertTask Then
                        co_Task = New IG_Task
                        co_Task.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        co_Task.Closed = 0
                        co_Task.ClosedBy = 0
                        co_Task.Confirmed = 0
                        co_Task.ConfirmedBy = 0
                        co_Task.ConfirmedDate = "1/1/1900"
                        co_Task.ContactID = .ContactID
                        co_Task.DateClosed = "1/1/1900"
                        co_Task.DateDue = txtReminderDate.Text
                        co_Task.DateStarted = "1/1/1900"
                        co_Task.GlobalTask = 0
                        co_Task.Hours = 0
                        co_Task.HoursProjected = 0
                        co_Task.IsPublic = 0
                        co_Task.MustConfirm = 1
                        co_Task.Notes = ""
                        co_Task.PublicNotes = txtDescr.Text.Trim()
                        co_Task.Priority = ""
                        co_Task.ProfileID = CInt(txtProfileID.Text)
                        co_Task.ProjectID = 0
                        co_Task.ReminderDate = txtReminderDate.Text
                        co_Task.ReminderFlag = 1
                        co_Task.Started = 0
                        co_Task.StartedBy = 0
                        co_Task.GlobalTask = 0
                        co_Task.Closed = 0
                        co_Task.ProfileID = CInt(txtProfileID.Text)
                        co_Task.TaskDescription = txtSubject.Text
                        co_Task.TaskType = ddTaskType.Text.Trim()
                        co_Task.UserNum = CInt(ddUser.SelectedValue)
                        co_Task.AssignedBy = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                        co_Task.DateAssigned = DateTime.Now.ToString()

                        ' The text returned by InsertTask is shown directly as the message.
                        MessageBox.Show(co_Task.InsertTask(Nothing, Nothing), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        co_Task = Nothing
                    End If

                    ' The sales-opportunity form opens in the same MDI parent with this profile ID
                    ' already filled in.
                    If chkCreateSales.Checked Then
                        Dim salesOppForm = New frmSalesOpportunityInsert
                        salesOppForm.MdiParent = Me.MdiParent
                        salesOppForm.txtProfileID.Text = txtProfileID.Text
                        salesOppForm.WindowState = FormWindowState.Maximized
                        salesOppForm.ShowInSelvaTix()
                    End If

                End With

                co_Contact = Nothing

                ' Closing raises frm_Close, which refreshes the other open forms so they show the
                ' new contact.
                Me.Close()
            End If
        Catch ex As Exception
            ' The error record stores the time, user, database, message, stack trace, inner
            ' exception when present, and this form's name before the message is shown.
            Dim error1 As IG_Error = New IG_Error()

            error1.ErrorDate = DateTime.Now.ToString
            error1.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            error1.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            error1.StackTrace = ex.StackTrace
            error1.ErrorMessage = ex.Message


            If Not ex.InnerException Is Nothing Then
                error1.InnerException = ex.InnerException.ToString
            End If

            error1.FormName = Me.Name


            error1.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any open connection is closed first because SqlConnection1 is shared and Open would throw on
    ''' an already open connection. If several rows match, the last one read fills the fields. If
    ''' none match, the fields keep their earlier values.
    ''' </summary>
    Private Sub GetProfileName()
        Try
            If Trim(txtProfileID.Text) <> "" Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlCommand1.CommandText = "Select ASF, WorkPhone, HomePhone from Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()

                Dim reader As SqlDataReader
                reader = SqlCommand1.ExecuteReader()

                While reader.Read()
                    txtProfileName.Text = reader("ASF").ToString()
                    txtWorkPhone.Text = reader("WorkPhone").ToString()
                    txtHomePhone.Text = reader("HomePhone").ToString()
                End While
                reader.Close()

                Dim proj As New IG_Project
                ' The project list is rebound to this profile's projects, replacing the list bound
                ' in GetSetUp.
                ddProject.DataSource = proj.GetProjectsDataTable(True, False, CInt(txtProfileID.Text))
                ddProject.DisplayMember = "ProjectName"
                ddProject.ValueMember = "ProjectID"
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

    Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        ' Runs on every change of the text; empty text and "0" skip both queries.
        If txtProfileID.Text <> "0" And txtProfileID.Text <> "" And Not (txtProfileID.Text Is Nothing) Then
            GetProfileName()
            GetRelatedProfiles()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Fills the talked-with list with the names of profiles whose relation rows point at this
    ''' profile as RelProfileID, and Distinct drops repeats. It opens SqlConnection1 without
    ''' checking its state, so it relies on GetProfileName's Finally block having closed it.
    ''' </summary>
    Private Sub GetRelatedProfiles()


        Try
            ' Cleared first so switching profiles does not add to the old names.
            ddTalkedWith.Items.Clear()

            SqlCommand1.CommandText = "Select Distinct ASF, Profile.ProfileiD, RelProfileID " &
                                      "from Profile " &
                                       "inner join ProfileRelations on Profile.Profileid = ProfileRelations.Profileid " &
                                       "WHERE RelProfileid = @ProfileID" &
                                       " Order By Profile.ASF ASC"
            ' Parameters are cleared because SqlCommand1 is shared, and a leftover @ProfileID from
            ' GetProfileName would make the Add fail.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)

            SqlConnection1.Open()

            Dim reader As SqlDataReader
            reader = SqlCommand1.ExecuteReader()

            While reader.Read()
                ddTalkedWith.Items.Add(reader("ASF").ToString())
            End While

            reader.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Resets the contactee to the current user and empties the talked-with and description fields.
    ''' </summary>
    Private Sub ClearForm()
        txtContactee.Text = WC_ApplicationManager.ApplicationInstance.WC_Username
        ddTalkedWith.Text = ""
        txtDescr.Text = ""
    End Sub

    ''' <summary>
    ''' Loads contact types as strings. Saving rejects a blank contact type, so this list supplies
    ''' the valid choices.
    ''' </summary>
    Private Sub GetContactTypes()
        Dim sqlQuery As String = "Select ContactType From ContactType Order BY ContactType ASC"


        Try


            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            ' Parameters are not cleared here; this query takes none, and GetSetUp calls this
            ' before any profile lookup adds one.
            SqlCommand1.CommandText = sqlQuery
            SqlConnection1.Open()

            Dim sr1 As SqlDataReader = SqlCommand1.ExecuteReader

            While sr1.Read
                ddContactType.Items.Add(sr1(0).ToString())
            End While
            sr1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the profiles main form and closes. Closing runs frm_Close, which refreshes that
    ''' form again along with the others.
    ''' </summary>
    Private Sub cmdDone_Click(sender As Object, e As EventArgs) Handles cmdDone.Click
        Dim frm As Form
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmProfilesMain" Then
                CType(frm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If


        Next
        Me.Close()
    End Sub

End Class
