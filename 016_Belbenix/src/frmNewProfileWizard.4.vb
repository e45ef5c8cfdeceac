' Collects a new organisation profile from the wizard's controls and saves it in one SQL
' transaction, together with its affiliation codes, an optional main contact person linked back to
' it, and an optional contact record with a reminder task. Field Leave and CheckedChanged handlers
' normalise input as the user moves through the form: they format phones and websites, fill city,
' state and county from the zip, and derive the ASF and report name. They also cache dropdown IDs
' in form fields that SaveData later reads. SaveData first runs the duplicate check, then opens
' the shared SqlConnection1 and transaction, and after commit logs session activity and handles
' the mailer, open-profile and add-another options. Each database routine closes SqlConnection1 in
' its Finally block, so the connection is never left open between calls.
Imports System.Data.SqlClient
Imports BelreNo.ws_WCInternalService
Imports Xceed.Grid
Imports Xceed.Grid.DataCardView
Imports Xceed.Grid.Reporting
Imports System.Linq
Imports Belbenix.frmProfilesMain

Partial Public Class frmNewProfileWizard
    Inherits Belbenix.WC_WindowsForm

    ''' <summary>
    ''' Adds the code picked in the affiliation tree to the main contact's pending code table; these
    ''' rows are inserted only when SaveData runs, under the new contact's ID. No duplicate check is
    ''' made, so picking the same code twice adds two rows.
    ''' </summary>
    Private Sub cmdMC_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMC_Add.Click
        Dim dRow As System.Data.DataRow
        Try

            ' Top-level tree nodes have no parent and are treated as affiliation types; only child
            ' nodes are codes that can be added.
            If trvMC_AffCodes.SelectedNode.Parent IsNot Nothing Then 'The user can select a Affiliation Type or a Affiliation Code, if the user selected a Affiliation Type we want to avoid an error
                dRow = dsMC_AffCodes.Tables(0).NewRow
                ' CInt throws if the profile ID box holds non-numeric text.
                dRow("ProfileID") = CInt(txtMC_ProfileID.Text)
                dRow("AffCode") = trvMC_AffCodes.SelectedNode.Text
                dsMC_AffCodes.Tables(0).Rows.Add(dRow)
                dRow = Nothing
            Else
                MessageBox.Show("Please select a valid Affiliation Code, not an Affiliation Code Type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the code selected in the list from the pending main-contact code table, matching on
    ''' code text without regard to case.
    ''' </summary>
    Private Sub cmdMC_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMC_Remove.Click
        Dim i As Integer
        Dim Drw As System.Data.DataRow

        Try

            If trvMC_AffCodes.SelectedNode.Parent IsNot Nothing Then 'The user can select a Affiliation Type or a Affiliation Code, if the user selected a Affiliation Type we want to avoid an error
                ' i counts rows as they are scanned and stops at the first match, so it ends as
                ' the index of that row; starting at -1 keeps it at -1 when the table is empty.
                i = -1
                For Each Drw In dsMC_AffCodes.Tables(0).Rows
                    i += 1
                    If lstMC_SelectedAffCodes.SelectedValue.ToString.ToUpper = Drw("AffCode").ToString.ToUpper Then Exit For
                Next
                Drw = Nothing
                ' The i >= 0 guard skips the delete when the table has no rows.
                If i >= 0 Then dsMC_AffCodes.Tables(0).Rows(i).Delete()
            Else
                MessageBox.Show("Please select a valid Affiliation Code, not an Affiliation Code Type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both user pick lists so each starts with a "None" entry whose UserNum is 0,
    ''' followed by every active user sorted by name. The assigned-to and sold-by dropdowns then
    ''' offer 0 as the "nobody" choice.
    ''' </summary>
    Friend Sub GetUsersDropDownItems() 'TFS 3143
        Dim drDef As System.Data.DataRow
        Dim drDef2 As System.Data.DataRow

        Try

            ' Clearing first keeps repeated calls from stacking duplicate rows, since Fill appends
            ' to the existing table.
            DsUserPickList1.Clear()
            DsUserPickList2.Clear()


            drDef = DsUserPickList1.Tables(0).NewRow
            drDef2 = DsUserPickList2.Tables(0).NewRow

            drDef("UserNum") = 0
            drDef("UserName") = "None"
            drDef2("UserNum") = 0
            drDef2("UserName") = "None"

            DsUserPickList1.Tables(0).Rows.Add(drDef)
            DsUserPickList2.Tables(0).Rows.Add(drDef2)

            drDef = Nothing
            drDef2 = Nothing

            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            ' The same adapter and query fill both datasets, so the two lists hold identical users
            ' in identical order after the "None" row.
            daUserPickList.Fill(DsUserPickList1)

            daUserPickList.Fill(DsUserPickList2)


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every contact type name, sorted, into the contact-type dropdown by reading the first
    ''' column of each row. Items are appended without clearing the list first.
    ''' </summary>
    Private Sub GetContactTypes()
        Dim sdrData As SqlDataReader

        Try

            SqlCommand1.CommandText = "Select ContactType From ContactType Order BY ContactType ASC"
            SqlConnection1.Open()
            sdrData = SqlCommand1.ExecuteReader
            While sdrData.Read
                ddContactType.Items.Add(sdrData(0).ToString)
            End While
            sdrData.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the whole wizard. The duplicate check runs before any connection is opened, so
    ''' cancelling it writes nothing. Inside one transaction the method inserts the organisation,
    ''' its affiliation codes, the optional main contact with its relation and codes, and the
    ''' optional contact and task. After commit it logs activity and then acts on the mailer,
    ''' open-profile and add-another checkboxes.
    ''' </summary>
    Private Sub SaveData()
        Dim intOrgProfileID As Integer
        Dim intMC_ProfileID As Integer
        Dim orgProfile As IG_Profile
        Dim pr As IG_ProfileRelation
        Dim pac As IG_ProfileAffCode
        Dim Trans As SqlTransaction
        Dim drAfc As System.Data.DataRow
        Dim wcA As IG_WC_Session_Activity
        Dim dr2 As System.Data.DataRow
        Dim CreateContact As Boolean
        Dim IGC As IG_Contact
        Dim IGT As IG_Task
        Dim ex As Exception
        Dim frmFound As Boolean
        Dim frm As Form
        Dim newRow As CellRow

        Try

            ' Ending the current edit pushes any half-edited bound row into both code tables, so
            ' rows still being edited are not missed by the loops below.
            Me.BindingContext(dsAffCodes, dsAffCodes.Tables(0).TableName).EndCurrentEdit()
            Me.BindingContext(dsMC_AffCodes, dsMC_AffCodes.Tables(0).TableName).EndCurrentEdit()



            ' Both IDs start at 0, and 0 later means "not created"; for example, intMC_ProfileID
            ' stays 0 when no last name is entered, which skips the second activity log.
            intOrgProfileID = 0
            intMC_ProfileID = 0

            orgProfile = New IG_Profile
            pr = New IG_ProfileRelation
            pac = New IG_ProfileAffCode

            If PossibleDuplicates(orgProfile) = True Then
                MessageBox.Show("Profile was NOT saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            SqlConnection1.Open()
            Trans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try

                ' The organisation is stored as a profile flagged OrgInd = 1 with every
                ' person-name field blank.
                orgProfile.OrgInd = 1
                orgProfile.OrgName = txtOrgName.Text.Trim
                orgProfile.Prefix = ""
                orgProfile.FName = ""
                orgProfile.MI = ""
                orgProfile.LName = ""
                orgProfile.Suffix = ""
                orgProfile.Member = 0
                If chkProspect.Checked = True Then
                    orgProfile.Prospect = 1
                Else
                    orgProfile.Prospect = 0
                End If
                orgProfile.ASF = txtASF.Text.Trim
                orgProfile.ReportName = txtReportName.Text.Trim
                orgProfile.Address1 = txtAddress1.Text.Trim
                orgProfile.Address2 = txtAddress2.Text.Trim
                orgProfile.City = txtCity.Text.Trim
                orgProfile.State = ddState.Text.Trim
                orgProfile.Zip = txtZip.Text.Trim
                orgProfile.ZipExt = txtZipExt.Text.Trim
                orgProfile.County = txtCounty.Text.Trim
                orgProfile.Country = txtCountry.Text.Trim
                orgProfile.Email = txtEmail.Text.Trim
                orgProfile.Website = txtWebsite.Text.Trim
                orgProfile.WorkPhone = txtWorkPhone.Text.Trim
                orgProfile.HomePhone = txtHomePhone.Text.Trim
                orgProfile.Ext = txtExt.Text.Trim
                orgProfile.PhoneDefault = "Work"
                orgProfile.DateCreated = Date.Now.ToString
                orgProfile.DateChanged = Date.Now.ToString
                orgProfile.Fax = txtFax.Text.Trim
                orgProfile.CellPhone = txtMobilePhone.Text.Trim
                orgProfile.AssignedTo = mint_AssignedTo 'TFS 3143
                orgProfile.SoldBy = mint_SoldBy 'TFS 3143

                'TFS 10360
                If chkNextContactDate.Checked = True Then
                    ' An unchecked next-contact box stores 1/1/1900, the same placeholder date the
                    ' form uses elsewhere for "no date".
                    orgProfile.NextContactDate = dteNextContactDate.Value.ToShortDateString
                Else
                    orgProfile.NextContactDate = "1/1/1900"
                End If

                ' Apostrophes are removed before the blank test, so an ASF made only of quotes and
                ' spaces is rejected. Throwing here, inside the transaction's Try, sends control
                ' to the rollback before anything is inserted.
                If orgProfile.ASF.Replace("'", "").Trim = "" Then Throw New Exception("ASF may not be blank")
                'END TFS 10360

                orgProfile.InsertProfileRecord(SqlConnection1, Trans, "")

                ' The ID read back after the insert is the parent key for the codes, relation,
                ' contact and task below.
                intOrgProfileID = orgProfile.ProfileID
                ' One IG_ProfileAffCode object is reused: each row overwrites its ProfileID and
                ' AffCode and then inserts.
                For Each drAfc In dsAffCodes.Tables(0).Rows
                    pac.ProfileID = intOrgProfileID
                    pac.AffCode = drAfc("AffCode").ToString
                    pac.InsertAffCode(Trans, SqlConnection1)
                Next
                drAfc = Nothing

                ' A main contact is created only when a last name is entered; first name or email
                ' alone are not enough.
                If txtLName.Text.Trim <> "" Then 'If they are adding data for the Main Contact insert him\her into the system

                    'Update the record to change it from an Organization to a Individual
                    orgProfile.OrgInd = 0
                    orgProfile.OrgName = ""
                    orgProfile.Member = 0
                    orgProfile.Prospect = 0
                    orgProfile.Prefix = txtPrefix.Text.Trim
                    orgProfile.FName = txtFName.Text.Trim
                    orgProfile.LName = txtLName.Text.Trim
                    orgProfile.MI = txtMI.Text.Trim
                    orgProfile.Suffix = txtSuffix.Text.Trim
                    orgProfile.Title = txtTitle.Text.Trim
                    orgProfile.Email = txtMC_Email.Text.Trim

                    ' ASF and report name are rebuilt from the person's name parts, replacing the
                    ' organisation's values copied above.
                    orgProfile.ASF = orgProfile.GetIndASF(txtFName.Text.Trim, txtLName.Text.Trim)
                    orgProfile.ReportName = orgProfile.GetIndReportName(txtPrefix.Text.Trim, txtFName.Text.Trim, txtMI.Text.Trim, txtLName.Text.Trim, txtSuffix.Text.Trim)

                    ' The person points to the organisation for address and phone, with the
                    ' inherit fields set to the new organisation's ID.
                    orgProfile.InheritAddressFrom = intOrgProfileID
                    orgProfile.InheritPhoneFrom = intOrgProfileID

                    orgProfile.InsertProfileRecord(SqlConnection1, Trans, "")
                    intMC_ProfileID = orgProfile.ProfileID

                    ' The relation runs from the organisation (ProfileID) to the person
                    ' (RelProfileID). It uses the type IDs cached by ddRelationType_leave and is
                    ' flagged as main contact and communication recipient.
                    pr.ProfileID = intOrgProfileID
                    pr.RelationTypeID = mint_RelationTypeID
                    pr.RelationType = ddRelationType.Text
                    pr.RelProfileID = intMC_ProfileID
                    pr.InvRelationTypeID = mint_InvRelationTypeID
                    pr.InvRelationType = ddInvRelationType.Text
                    pr.DateCreated = Date.Now.ToString
                    pr.DateChanged = Date.Now.ToString
                    pr.MainContact = 1
                    pr.ReceviesCommunication = 1
                    pr.Title = txtMainContactTitle.Text.Trim
                    pr.InsertProfileRelation(Trans, SqlConnection1)

                    For Each dr2 In dsMC_AffCodes.Tables(0).Rows
                        pac.ProfileID = intMC_ProfileID
                        pac.AffCode = dr2("AffCode").ToString
                        pac.InsertAffCode(Trans, SqlConnection1)
                    Next
                    dr2 = Nothing

                End If

                ' A contact record is written when either the description or the subject has text.
                ' It is attached to the organisation, not to the main contact.
                If txtCon_Descr.Text.Trim <> "" Or txtSubject.Text.Trim <> "" Then 'If they are inserting a contact insert contact information

                    IGC = New IG_Contact
                    CreateContact = False
                    IGC.ContactDate = dteContactDate.Value.ToShortDateString
                    IGC.ContactDescription = txtCon_Descr.Text
                    IGC.Contactee = txtContactee.Text
                    IGC.ContactType = ddContactType.Text
                    IGC.ProfileID = intOrgProfileID

                    IGC.TalkedWith = ddTalkedWith.Text
                    IGC.Subject = txtSubject.Text
                    IGC.Hours = txtHours.Text

                    'TFS 1125
                    IGC.ReminderDate = "01/01/1900"
                    'END TFS 1125

                    If chkReminderDate.Checked = True Then
                        IGC.ReminderDate = dteReminderDate.Value.ToShortDateString
                        ' CreateContact is used only as the flag that a follow-up task must be
                        ' created; the contact itself is inserted either way.
                        CreateContact = True
                    Else
                        'TFS 1125
                        IGC.ReminderDate = "01/01/1900"
                        'END TFS 1125
                    End If

                    IGC.InsertContact(SqlConnection1, Trans)

                    ' The task is created only for a checked reminder. Its due and reminder dates
                    ' both equal the reminder date, and ContactID is read from IGC after
                    ' InsertContact has run.
                    If CreateContact = True Then
                        IGT = New IG_Task
                        With IGT

                            'TFS 1125
                            .ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                            'End TFS 1125

                            .Closed = 0 'TFS 9921
                            .ClosedBy = 0
                            .Confirmed = 0
                            .ConfirmedBy = 0
                            .ConfirmedDate = "1/1/1900"
                            .ContactID = IGC.ContactID
                            .DateClosed = "1/1/1900" 'TFS 9921
                            .DateDue = dteReminderDate.Value.ToShortDateString
                            .DateStarted = "1/1/1900"
                            .GlobalTask = 0
                            .Hours = 0
                            .HoursProjected = 0
                            .IsPublic = 0
                            .MustConfirm = 0
                            .Notes = txtCon_Descr.Text
                            .Priority = ""
                            ' ProfileID is assigned twice in this With block; the later
                            ' assignment, the new organisation's ID, is the value InsertTask sees.
                            .ProfileID = CInt(txtProfileID.Text)
                            .ProjectID = 0
                            .ReminderDate = dteReminderDate.Value.ToShortDateString
                            .ReminderFlag = 1
                            .Started = 0
                            .StartedBy = 0
                            .GlobalTask = 0
                            .Closed = 0                                 'TFS 9921
                            .ProfileID = intOrgProfileID
                            .TaskDescription = txtSubject.Text
                            .TaskType = ""
                            .UserNum = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
                            .AssignedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
                            .DateAssigned = Date.Now.ToString
                            .InsertTask(Trans, SqlConnection1)

                        End With
                        IGT = Nothing
                    End If
                    IGC = Nothing

                End If

                ' Commit comes before the success message and activity logging, so those steps run
                ' only after every insert in the transaction succeeded.
                Trans.Commit()

                MessageBox.Show("Profile Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Activity entries are written through a call that takes neither the connection
                ' nor the transaction, so they are outside the committed unit. One entry is logged
                ' per created profile, reusing the same object.
                wcA = New IG_WC_Session_Activity
                wcA.ActivityDate = Date.Now.ToString
                wcA.ActivityName = Me.Name
                wcA.ActivityType = "SmartClient"
                wcA.FunctionName = ""
                wcA.ModuleName = ""
                wcA.ReportPath = ""
                wcA.UniqueIDName = "ProfileID"
                wcA.UniqueIDValue = intOrgProfileID.ToString
                wcA.SessionID = sint_WC_SessionID
                wcA.InsertWC_Session_Activity()

                If intMC_ProfileID > 0 Then
                    wcA.ActivityDate = Date.Now.ToString
                    wcA.ActivityName = Me.Name
                    wcA.ActivityType = "SmartClient"
                    wcA.FunctionName = ""
                    wcA.ModuleName = ""
                    wcA.ReportPath = ""
                    wcA.UniqueIDName = "ProfileID"
                    wcA.UniqueIDValue = intMC_ProfileID.ToString
                    wcA.SessionID = sint_WC_SessionID
                    wcA.InsertWC_Session_Activity()
                End If

            Catch ex
                IG_SQLTransaction.RollBackTransaction(Trans, ex)
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close() 'TFS 10270 Close the connection always
            End Try
            ' Each open mailer form found gets a recipient row; when none is open, a new maximised
            ' mailer is created as a child of this wizard's owner. The row carries
            ' intMC_ProfileID, which is 0 when no main contact was created.
            If chkSendEmailToMainContact.Checked = True Then
                frmFound = False
                For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                    If TypeOf frm Is frmMailer Then
                        frmFound = True
                        newRow = CType(frm, frmMailer).dgTo.DataRows.AddNew()
                        newRow.Cells.Item("ProfileName").Value = txtFName.Text.Trim & " " & txtLName.Text.Trim
                        newRow.Cells.Item("SendEmail").Value = True
                        newRow.Cells.Item("SendFax").Value = False
                        newRow.Cells.Item("Email").Value = txtEmail.Text.Trim
                        newRow.Cells.Item("Fax").Value = ""
                        newRow.Cells.Item("ProfileID").Value = intMC_ProfileID
                        newRow.EndEdit()
                    End If
                Next
                If frmFound = False Then
                    Dim openMail As New frmMailer
                    openMail.WindowState = FormWindowState.Maximized
                    openMail.MdiParent = Me.Owner
                    newRow = openMail.dgTo.DataRows.AddNew()
                    newRow.Cells.Item("ProfileName").Value = txtFName.Text.Trim & " " & txtLName.Text.Trim
                    newRow.Cells.Item("SendEmail").Value = True
                    newRow.Cells.Item("SendFax").Value = False
                    newRow.Cells.Item("Email").Value = txtEmail.Text.Trim
                    newRow.Cells.Item("Fax").Value = ""
                    newRow.Cells.Item("ProfileID").Value = intMC_ProfileID
                    newRow.EndEdit()
                    'TFS 15077
                    openMail.ShowInSelvaTix()
                    'END TFS 15077
                End If
            End If

            ' Opens the saved organisation in the profile main form; the -1 and True arguments are
            ' passed unchanged to that method.
            If chkOpenProfile.Checked = True Then
                orgProfile.AddProfileToProfileMainForm(intOrgProfileID, True, -1)
            End If

            ' Save-and-add-another resets the wizard's data row and returns to the "tp3" tab with
            ' the cursor in the organisation name; otherwise the wizard closes.
            If chkSaveAndAddAnother.Checked = True Then

                Call CreateNewProfileWizardDataRow()
                Me.Activate()
                Me.Focus()
                txtOrgName.Focus()
                ShowTabControl("tp3")

            Else

                orgProfile = Nothing ' TFS 10532
                pac = Nothing
                pr = Nothing

                Me.Close()

            End If

            orgProfile = Nothing ' TFS 10532
            pac = Nothing
            pr = Nothing

        Catch saveEx As Exception

            Throw saveEx

        Finally

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when matches exist and the user cancels the duplicate dialog; no matches,
    ''' or any other dialog result, returns False so saving continues. Matching uses the
    ''' organisation name and the home and work phones, with Nothing passed for the last two
    ''' criteria.
    ''' </summary>
    Private Function PossibleDuplicates(ByVal ProfileObject As IG_Profile) As Boolean

        Dim lisPosDup As ArrayList
        Dim frmPossibleDuplicates As frmProfileDupCheck
        Dim i As Integer
        Try
            lisPosDup = New ArrayList
            lisPosDup = ProfileObject.PossibleDuplicateProfileIDs(txtOrgName.Text.Trim, txtHomePhone.Text.Trim, txtWorkPhone.Text.Trim, Nothing, Nothing)
            If lisPosDup.Count > 0 Then

                i = 0

                frmPossibleDuplicates = New frmProfileDupCheck

                ' Adds each returned ID to the dialog; the loop stops once i passes the last
                ' index.
                Do Until i > lisPosDup.Count - 1

                    frmPossibleDuplicates.AddProfileID(CInt(lisPosDup(i)))

                    i += 1

                Loop

                With frmPossibleDuplicates

                    .WindowState = FormWindowState.Normal
                    .StartPosition = FormStartPosition.CenterScreen
                    ' Owning the dialog ties its lifetime to this form while ShowDialog blocks
                    ' until it closes.
                    Me.AddOwnedForm(frmPossibleDuplicates)
                    .ShowDialog()

                    If .DialogResult = Windows.Forms.DialogResult.Cancel Then

                        Return True

                    End If

                End With

            End If

            Return False

        Catch Ex As Exception
            Throw Ex
        End Try
    End Function


    ''' <summary>
    ''' Caches the selected user ID for SaveData; if the user never leaves this dropdown, the field
    ''' keeps its earlier value. A "None" choice caches 0.
    ''' </summary>
    Private Sub ddAssignedTo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddAssignedTo.Leave 'TFS 3143

        mint_AssignedTo = CInt(ddAssignedTo.SelectedValue)

    End Sub

    Private Sub ddSoldBy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddSoldBy.Leave 'TFS 3143

        mint_SoldBy = CInt(ddSoldBy.SelectedValue)

    End Sub

    ''' <summary>
    ''' Both relation type IDs are cached when the forward dropdown is left, so a later change to
    ''' only the inverse dropdown is not picked up until this one is left again.
    ''' </summary>
    Private Sub ddRelationType_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRelationType.Leave
        mint_RelationTypeID = CInt(ddRelationType.SelectedValue)
        mint_InvRelationTypeID = CInt(ddInvRelationType.SelectedValue)
    End Sub

    Private Sub txtWebsite_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWebsite.Leave

        If txtWebsite.Text.Trim <> "" Then

            If txtWebsite.Text.Trim.Length < 7 Then txtWebsite.Text = "http://" & txtWebsite.Text.Trim

            If txtWebsite.Text.Trim.Substring(0, 7).ToUpper <> "HTTP://" AndAlso Not txtWebsite.Text.Trim.ToUpper.StartsWith("HTTPS://") Then txtWebsite.Text = "http://" & txtWebsite.Text.Trim

        End If

    End Sub

    ''' <summary>
    ''' Leaving a non-blank organisation name overwrites both the ASF and the report name with
    ''' values derived from it, replacing any manual edits.
    ''' </summary>
    Private Sub txtOrgName_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrgName.Leave

        If txtOrgName.Text.Trim <> "" Then

            txtASF.Text = GetOrgASF()
            'TFS 3750
            txtReportName.Text = GetOrgReportName()
            'END TFS 3750

        End If

    End Sub

    ''' <summary>
    ''' Moves focus straight to Next, so tabbing out of the prospect box always lands on that
    ''' button.
    ''' </summary>
    Private Sub chkProspect_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProspect.Leave
        cmdNext.Focus()
    End Sub

    Private Sub chkSaveAndAddAnother_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveAndAddAnother.Leave
        cmdFinish.Focus()
    End Sub

    ''' <summary>
    ''' Checking enables the picker and defaults it to today. Unchecking disables it and sets the
    ''' 1/1/1900 placeholder, assigned as a string and converted to a Date.
    ''' </summary>
    Private Sub chkReminderDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReminderDate.CheckedChanged

        If chkReminderDate.Checked = True Then
            dteReminderDate.Enabled = True
            dteReminderDate.Value = Date.Today
        Else
            dteReminderDate.Enabled = False
            dteReminderDate.Value = "1/1/1900"
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the reminder checkbox: it drives the placeholder SaveData writes when next-contact
    ''' is off.
    ''' </summary>
    Private Sub chkNextContactDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNextContactDate.CheckedChanged

        If chkNextContactDate.Checked = True Then
            dteNextContactDate.Enabled = True
            dteNextContactDate.Value = Date.Today
        Else
            dteNextContactDate.Enabled = False
            dteNextContactDate.Value = "1/1/1900"
        End If

    End Sub

    ''' <summary>
    ''' Each phone-style box is reformatted by IG_Format on Leave, so the values saved later are
    ''' already formatted.
    ''' </summary>
    Private Sub txtWorkPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkPhone.Leave

        Dim IGFormat As New IG_Format

        txtWorkPhone.Text = IGFormat.GetPhoneNumberFormat(txtWorkPhone.Text.Trim)

        IGFormat = Nothing

    End Sub

    Private Sub txtHomePhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHomePhone.Leave

        Dim IGFormat As New IG_Format

        txtHomePhone.Text = IGFormat.GetPhoneNumberFormat(txtHomePhone.Text.Trim)

        IGFormat = Nothing

    End Sub

    Private Sub txtFax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax.Leave
        Dim IGFormat As New IG_Format
        txtFax.Text = IGFormat.GetPhoneNumberFormat(txtFax.Text.Trim)
        IGFormat = Nothing
    End Sub

    Private Sub txtMobilePhone_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobilePhone.Leave

        Dim IGFormat As New IG_Format

        txtMobilePhone.Text = IGFormat.GetPhoneNumberFormat(txtMobilePhone.Text.Trim)

        IGFormat = Nothing

    End Sub

    ''' <summary>
    ''' Fills city, state and county from the zip, but only for a non-blank numeric zip and only
    ''' when application-wide zip lookup is on. Errors are recorded through IG_Error and shown
    ''' rather than rethrown, so the handler always returns and the cursor is reset.
    ''' </summary>
    Private Sub txtZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.Leave
        Dim IGZipCode As IG_ZipCode
        Dim objZipCodeData As dsZipCodes.ZipCodesRow
        Dim IGEx As IG_Error
        Me.Cursor = Cursors.WaitCursor
        Try

            If txtZip.Text.Trim <> "" And Microsoft.VisualBasic.IsNumeric(txtZip.Text.Trim) = True Then

                If BelreNo.WC_ApplicationManager.ApplicationInstance.ZipCodeLookup = True Then

                    IGZipCode = New IG_ZipCode

                    objZipCodeData = IGZipCode.GetZipCodeData(txtZip.Text.Trim)

                    txtCity.Text = objZipCodeData.City
                    ddState.Text = objZipCodeData.State
                    txtCounty.Text = objZipCodeData.County

                End If

            End If
        Catch ex As Exception
            IGEx = New IG_Error
            IGEx.ErrorDate = Date.Now.ToString
            IGEx.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            IGEx.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGEx.StackTrace = ex.StackTrace
            IGEx.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IGEx.InnerException = ex.InnerException.ToString
            End If
            IGEx.FormName = Me.Name
            IGEx.RecordError()
            MessageBox.Show(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtAddress2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress2.Leave
        If BelreNo.WC_ApplicationManager.ApplicationInstance.ZipCodeLookup = True Then txtZip.Focus()
    End Sub

End Class
