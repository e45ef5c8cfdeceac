' A form for browsing, editing, saving and deleting contact rows held in the "Contact" table of
' DsContacts1. The rows are filled by daContacts from whatever select text is in txtSQLText.
' Loading applies form defaults, fills the contact-type list, loads the contacts and sets up the
' message display, then raises mbol_LoadFinished. From then on, navigation that changes
' txtMessageID refreshes the message view. A change to txtProfileID pulls the profile's name,
' phones, projects and related names through SqlCommand1 and SqlConnection1, which every query
' here reuses, so each method resets the command text. Closing offers to save pending edits and
' tells any open profiles or tasks form to reload.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BelreNo
Imports TeltaTia

Public Class frmContactsMain : Inherits WC_WindowsForm
    ''' <summary>
    ''' Stays False through the first fill in GetSetUp, so the bindings writing txtMessageID during
    ''' that fill do not call HideOShowDynamicMessage; nothing shown here sets it back to False.
    ''' </summary>
    Private mbol_LoadFinished As Boolean = False

#Region " Windows Code "

    Private Sub frmContactsMain_Load(sender As Object ,  e As System.EventArgs) Handles MyBase.Load
        ' Get The Set Up Info

        GetSetUp()
    End Sub

    ''' <summary>
    ''' EndCurrentEdit commits the value still being typed into the bound row, so that HasChanges
    ''' sees it; without it an edit in the active control would be dropped without a prompt.
    ''' </summary>
    Private Sub frmContactsMain_Close(sender As Object ,  e As System.EventArgs) Handles MyBase.Closed
        Dim myForm As Form

        ' First End Current Edit
        BindingContext(DsContacts1 , "Contact").EndCurrentEdit()

        If DsContacts1.HasChanges Then
            ' The DialogResult is compared by its name, so only the Yes button leads to
            ' UpdateContactTable; any exception it throws is not caught here.
            If MessageBox.Show("Would you like to save your changes?" , "Message" , MessageBoxButtons.YesNo , MessageBoxIcon.Information).ToString = "Yes" Then
                UpdateContactTable()
            End If
        End If

        ' Open forms are matched by their Name string, and each match is told to reload so it
        ' picks up contacts saved or deleted here.
        For Each myForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If myForm.Name = "frmProfilesMain" Then
                CType(myForm , frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If

            If myForm.Name = "frmTasksMain" Then
                CType(myForm , frmTasksMain).GetContacts()
            End If
        Next

        Me.Dispose()
    End Sub

    Friend Sub GetSetUp()
        Dim iObj As New FormSetUp

        ' Get the FormSetup instance
        iObj.ApplyDefaults(Me)

        ' Get All The Contact Types
        GetContactTypes()

        ' Contacts load after the contact types, then HideOShowDynamicMessage is called directly
        ' for the first record, because the TextChanged handler ignores it while mbol_LoadFinished
        ' is still False.
        GetContacts(Me.txtSQLText.Text)

        HideOShowDynamicMessage()

        ' setting just ended to prevent accidental overwriting of message text
        mbol_LoadFinished = True
    End Sub

#End Region

#Region " Navigational Controls "

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' The CurrencyManager clamps Position to the row range, so Next on the last row and
        ' Previous on the first row stay where they are.
        BindingContext(DsContacts1, "Contact").Position += 1
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        BindingContext(DsContacts1, "Contact").Position -= 1
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        BindingContext(DsContacts1, "Contact").Position = 0
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' With zero rows Count - 1 would be -1, so the guard leaves Position untouched.
        If DsContacts1.Tables("Contact").Rows.Count > 0 Then
            BindingContext(DsContacts1, "Contact").Position = DsContacts1.Tables("Contact").Rows.Count - 1
        End If
    End Sub

#End Region

#Region " Record Modifying Buttons "

    ''' <summary>
    ''' Answering No returns without saving. Any exception from UpdateContactTable, including its
    ''' rethrows, is recorded through IG_Error with the time, user, catalog, stack trace and inner
    ''' exception, and then shown to the user.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If MessageBox.Show("Are you sure you want to save the data?" , "Message" , MessageBoxButtons.YesNo , MessageBoxIcon.Warning).ToString = "Yes" Then
                UpdateContactTable()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim errForm As New IG_Error

            errForm.ErrorDate = System.DateTime.Now.ToString
            errForm.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            errForm.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errForm.StackTrace = ex.StackTrace
            errForm.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                errForm.InnerException = ex.InnerException.ToString
            End If

            errForm.FormName = Me.Name
            errForm.RecordError()

            MessageBox.Show(ex.Message.ToString , "Error" , MessageBoxButtons.OK , MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing first drops the old rows and any unsaved edits, so repeated calls replace the table
    ''' rather than merging into it; the caller's SQL becomes the adapter's select text.
    ''' </summary>
    Friend Sub GetContacts(ByVal sSQLSelectCommand As String)
        Try
            Me.DsContacts1.Clear()
            Me.daContacts.SelectCommand.CommandText = sSQLSelectCommand
            Me.daContacts.Fill(DsContacts1 , "Contact")

        Catch ex As Exception
            ' An exception whose upper-cased message contains "NEXTRESULT" is ignored and leaves
            ' whatever rows Fill loaded. Every other exception is rethrown to the caller.
            If InStr(ex.Message.ToUpper , "NEXTRESULT") > 0 Then
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The prospect-protection check comes before anything is written. A returned user number above
    ''' 0 that differs from the signed-in user stops the save with a message, and 0 or less means no
    ''' restriction. A txtProfileID value that is not numeric makes CType throw.
    ''' </summary>
    Friend Sub UpdateContactTable()
        Dim iObj As New IG_Settings

        ' Get any user that has Prospect Protection rights
        Dim iUserNum As Integer = iObj.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(CType(Me.txtProfileID.Text , Integer))

        If iUserNum > 0 Then
            If iUserNum <> BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                MessageBox.Show("Prospect Protection is enabled and only " & iObj.UserNameWithProspectProtectionRights & " may alter this Profile's Contact records." , "Message" , MessageBoxButtons.OK , MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Dim iLocal As Integer = 0
        Dim drChanged As DataRow
        Try
            Me.BindingContext(DsContacts1 , "Contact").EndCurrentEdit()
            If DsContacts1.HasChanges Then
                iLocal = Me.DsContacts1.Tables("Contact").GetChanges.Rows.Count

                ' GetChanges returns a separate table, so the stamp is written to the live row
                ' found by ContactID, which requires ContactID to be the primary key. For example,
                ' if contacts 5 and 9 were edited, both live rows get the current user name and
                ' the current time before Update.
                For Each drChanged In Me.DsContacts1.Tables("Contact").GetChanges.Rows
                    CType(Me.DsContacts1.Tables("Contact").Rows.Find(drChanged("ContactID")) ,  DataRow).Item("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
                    CType(Me.DsContacts1.Tables("Contact").Rows.Find(drChanged("ContactID")) ,  DataRow).Item("DateChanged") = DateTime.Now
                Next
            End If

            ' Update runs, and the saved message appears, even when HasChanges was False.
            daContacts.Update(DsContacts1 , "Contact")
            MessageBox.Show("Contact Record(s) Saved" , "Message" , MessageBoxButtons.OK , MessageBoxIcon.Information)
        Catch E As Exception
            Throw E
        End Try
    End Sub

#End Region

#Region " Form And Sub Form Controls "

    ''' <summary>
    ''' Dates at or before 1/2/1900 count as empty; this includes the 1/1/1900 value written when
    ''' the box is unchecked. For those the picker is disabled and reset to today and the checkbox
    ''' is cleared. Text that is not a date leaves all three controls as they are.
    ''' </summary>
    Private Sub txtReminderDate_TextChanged(sender As Object ,  e As System.EventArgs) Handles txtReminderDate.TextChanged
        If IsDate(Me.txtReminderDate.Text) Then
            If CDate(Me.txtReminderDate.Text) > CDate("1/2/1900") Then ' Account For Dates Less Than 1/1/1900 Treat As Null Value Also
                Me.dteReminderDate.Enabled = True
                Me.dteReminderDate.Value = CDate(Me.txtReminderDate.Text)
                Me.dteReminderDate.Text = Me.txtReminderDate.Text
                Me.chkReminderDate.Checked = True
            Else
                Me.dteReminderDate.Enabled = False
                Me.dteReminderDate.Value = System.DateTime.Today
                Me.dteReminderDate.Text = System.DateTime.Today.ToShortDateString
                Me.chkReminderDate.Checked = False
            End If
        End If
    End Sub

    Private Sub chkReminderDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReminderDate.CheckedChanged
        ' Checking copies the picker's date into the text box. Unchecking writes 1/1/1900, which
        ' the text handler then reads as no reminder.
        If Me.chkReminderDate.Checked Then
            Me.dteReminderDate.Enabled = True
            Me.txtReminderDate.Text = Me.dteReminderDate.Value.ToShortDateString
        Else
            Me.dteReminderDate.Enabled = False
            Me.txtReminderDate.Text = CDate("1/1/1900").ToShortDateString
        End If
    End Sub

    Private Sub dteReminderDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteReminderDate.ValueChanged
        ' Keeps the text box, which the rest of the form treats as the stored value, in step with
        ' the picker.
        Me.txtReminderDate.Text = Me.dteReminderDate.Value.ToShortDateString
    End Sub

    Private Sub cmdProfileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmProfilesBrowser As New frmProfilesBrowser

        frmProfilesBrowser.MdiParent = Me.MdiParent
        frmProfilesBrowser.WindowState = FormWindowState.Maximized

        ' The browser is given this form's name, txtProfileID as the control to fill, and a
        ' single-profile limit.
        frmProfilesBrowser.CallingFormsName = "frmContactsMain"
        frmProfilesBrowser.CallingFormsControlToPopulate = "txtProfileID"
        frmProfilesBrowser.MultipleProfilesToReturn = False

        frmProfilesBrowser.ShowInSelvaTix()


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GetProfileName()

        Try
            ' Closes a connection that an earlier query left open, so that the Open call below
            ' does not fail.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()

            Me.SqlCommand1.CommandText = "Select ASF, WorkPhone, HomePhone from Profile Where ProfileID = @ProfileID"
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", Me.txtProfileID.Text)
            Me.SqlConnection1.Open()

            Dim sdr As SqlDataReader = Me.SqlCommand1.ExecuteReader
            ' If several rows match, the last row's values stay in the boxes; if none match, the
            ' previous profile's values remain.
            Do While sdr.Read
                Me.txtProfileName.Text = sdr.Item("ASF").ToString
                Me.txtWorkPhone.Text = sdr.Item("WorkPhone").ToString
                Me.txtHomePhone.Text = sdr.Item("HomePhone").ToString
            Loop
            sdr.Close()

            ' Update the project combo box to match the profile
            Dim iProject As New IG_Project
            ' The project list is rebound to the projects returned for this profile, with
            ' ProjectName shown and ProjectID as the value.
            Me.ddProject.DataSource = iProject.GetProjectsDataTable(True, False, Me.txtProfileID.Text)

            Me.ddProject.DisplayMember = "ProjectName"
            Me.ddProject.ValueMember = "ProjectID"
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try

    End Sub

    Private Sub GetRelatedProfiles()
        Try
            ' Clear the talked with combo box
            Me.ddTalkedWith.Items.Clear()
            ' Lists the distinct names of profiles whose relation row has the current profile as
            ' RelProfileID.
            Me.SqlCommand1.CommandText = "Select Distinct ASF, Profile.ProfileiD, RelProfileID from Profile inner join ProfileRelations on Profile.Profileid = " & "ProfileRelations.Profileid WHERE RelProfileid = @ProfileID"
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", Me.txtProfileID.Text)
            ' Open depends on the connection being closed; txtProfileID_TextChanged calls
            ' GetProfileName first, and its Finally block closes the connection.
            Me.SqlConnection1.Open()

            Dim sdr As SqlDataReader = Me.SqlCommand1.ExecuteReader
            Do While sdr.Read
                Me.ddTalkedWith.Items.Add(sdr.Item("ASF").ToString)
            Loop
            sdr.Close()

            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged

        ' Added check for 0 because in change event it was updating for 0 as get current name by profile
        If Me.txtProfileID.Text <> "0" And Me.txtProfileID.Text <> "" And Me.txtProfileID.Text IsNot Nothing Then
            GetProfileName()
            GetRelatedProfiles()
        End If
    End Sub

    Private Sub GetContactTypes()

        Try
            ' The reused command gets new text but keeps its parameters; this query uses none.
            ' Items are appended without clearing, and the method is called once, from GetSetUp.
            Me.SqlCommand1.CommandText = "Select ContactType From ContactType Order BY ContactType ASC"
            Me.SqlConnection1.Open()

            Dim sdr As SqlDataReader = Me.SqlCommand1.ExecuteReader
            Do While sdr.Read
                Me.ddContactType.Items.Add(sdr.Item(0).ToString)
            Loop
            sdr.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try

    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor

        ' Check to see if form is already open; if it is, set focus to it

        Dim pOpenForm As Form
        Dim pFormIsOpen As Boolean = False
        ' Searches this form's MDI children for an insert form. If one exists it is focused and
        ' maximized, so a second insert form is never created.
        For Each pOpenForm In Me.MdiChildren
            If pOpenForm.Name = "frmContactsInsert" Then
                pOpenForm.Focus()
                pOpenForm.WindowState = FormWindowState.Maximized
                pFormIsOpen = True
            End If
        Next

        If Not pFormIsOpen Then

            ' A new insert form is made a child of this form's MDI parent and opened maximized.
            Dim frmContactsInsert As New frmContactsInsert

            frmContactsInsert.ShowInSelvaTix()
            frmContactsInsert.MdiParent = Me.MdiParent
            frmContactsInsert.WindowState = FormWindowState.Maximized
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookup.Click

        Dim frmContactsBrowser As New frmContactsBrowser

        frmContactsBrowser.MdiParent = Me.ParentForm
        frmContactsBrowser.WindowState = FormWindowState.Maximized

        frmContactsBrowser.ShowInSelvaTix()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Dim result As String
        result = System.Windows.Forms.MessageBox.Show("Are you sure you want to delete this Contact?" , "Message" , System.Windows.Forms.MessageBoxButtons.YesNo , System.Windows.Forms.MessageBoxIcon.Information).ToString

        ' Check to make sure Yes was selected in the message box
        If result = "Yes" Then
            Dim obj As New IG_Contact

            ' Both IDs are parsed from the bound text boxes, and CType throws if either is not
            ' numeric.
            obj.ContactID = CType(Me.txtContactID.Text , Integer)

            Dim results As String = obj.DeleteContact(CType(txtProfileID.Text , Integer))

            ' The text returned by DeleteContact is shown as-is. The contacts are reloaded
            ' whatever it says.
            System.Windows.Forms.MessageBox.Show(results , "Message" , System.Windows.Forms.MessageBoxButtons.OK , System.Windows.Forms.MessageBoxIcon.Information)

            ' Refresh data on form after successful delete
            GetContacts(txtSQLText.Text)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtMessageID_TextChanged(sender As Object ,  e As System.EventArgs) Handles txtMessageID.TextChanged
        ' don't replace existing message text on screen load, only when clicking thru navigation
        If mbol_LoadFinished Then
            HideOShowDynamicMessage()
        End If
    End Sub

    Private Sub HideOShowDynamicMessage()
        ' When txtMessageID is empty, visibility is left unchanged. An ID above 0 (for example 42)
        ' shows the generated message in place of txtDescr, while 0 or a negative ID shows
        ' txtDescr and clears the message text. A value that is not an integer makes CType throw.
        If Me.txtMessageID.Text <> "" Then
            ' Should Be an Integer If The Contact is Tied to an Email Blast Message
            If CType(Me.txtMessageID.Text , Integer) > 0 Then
                ' Want To Disable/Hide Content Control Items
                Me.txtDescr.Visible = False
                Me.txtMessageText.Visible = True

                DynamicallyLoadMessageText()
            Else
                ' Need To Enable/Display Content Control Items
                Me.txtDescr.Visible = True
                Me.txtMessageText.Visible = False

                Me.txtMessageText.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first queue row is used: its HTML flag and Message body are passed through
    ''' personalization and then standard dynamic-text substitution for the current profile. HTML is
    ''' then converted to plain text for the text box. When no row is found, txtMessageText keeps
    ''' its previous text. Errors are recorded and shown here, not rethrown.
    ''' </summary>
    Private Sub DynamicallyLoadMessageText()

        Try

            Dim iContent As New WC_Comm.WC_Communication

            iContent.ConnectionString = CType(BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString , String)

            ' Build the SQL And Adapter To Get The Dynamic Fields
            Dim SQL As String = "Select * From COM_MessageQueue Where MessageID = " & CType(Me.txtMessageID.Text , Integer)

            Dim daMessage As New SqlClient.SqlDataAdapter(SQL , Me.SqlConnection1)
            daMessage.SelectCommand.CommandText = SQL

            Dim dtMessage As New WC_Comm.dsMessageQueue.COM_MessageQueueDataTable
            Dim iProfileID As Integer = CType(Me.txtProfileID.Text , Integer)

            daMessage.Fill(dtMessage)

            If dtMessage.Rows.Count > 0 Then
                Dim bolHTML As Boolean = True

                ' The initial True is always replaced by the row's HTML column, so a null in that
                ' column throws and ends up in the Catch block.
                bolHTML = CType(dtMessage.Rows(0).Item("HTML") , Boolean)

                Dim strMsg As String = dtMessage.Rows(0).Item("Message").ToString

                ' Personalization runs before the standard substitution; both receive the same
                ' row, profile ID, LicKey and HTML flag.
                strMsg = iContent.GetPersonalizationDynamicText(strMsg , iProfileID , dtMessage.Rows(0) , BelreNo.WC_ApplicationManager.ApplicationInstance.LicKey , bolHTML)
                strMsg = iContent.GetStandardDynamicText(strMsg , iProfileID , dtMessage.Rows(0) , BelreNo.WC_ApplicationManager.ApplicationInstance.LicKey , bolHTML)

                If bolHTML Then
                    strMsg = WC_TextUtilities.HtmlToText(strMsg)
                End If

                Me.txtMessageText.Text = strMsg
            End If
        Catch ex As Exception
            Dim errForm As New IG_Error

            errForm.ErrorDate = System.DateTime.Now.ToString
            errForm.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            errForm.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errForm.StackTrace = ex.StackTrace
            errForm.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                errForm.InnerException = ex.InnerException.ToString
            End If

            errForm.FormName = Me.Name
            errForm.RecordError()

            MessageBox.Show(ex.Message , "Error" , MessageBoxButtons.OK , MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lnkProfileID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProfileID.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Dim iObj As New IG_Profile
        ' Passes the profile ID text as it is, together with True and -1, to
        ' AddProfileToProfileMainForm.
        iObj.AddProfileToProfileMainForm(txtProfileID.Text, True, -1)
        iObj = Nothing

        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
