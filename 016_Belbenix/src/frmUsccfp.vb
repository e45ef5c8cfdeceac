' Edits a customer's partner-sync settings through a form backed by a web API client. On load it
' fills the state list and fetches the partner record, then a background worker fetches it again
' and copies it into the controls when it finishes. The shared partner field carries data both
' ways: LoadPartnerData fills it, UpdateUIWithPartnerData shows it, and PersistDataFromUI writes
' the controls back into it before saving. Saving checks an optional member formula with the
' server, checks required fields, and sends an upsert copy of the partner. Turning the enable box
' on shows the contact and formula tabs and may prefill them from the association and user
' records.
Imports BelreNo
Imports WelviNo

Public Class frmUsccfp
    ''' <summary>
    ''' One client instance serves the partner fetch, the formula check and the upsert.
    ''' </summary>
    Dim _webApiUsccfpClient As New SyvaLio.Vertical.Usccfp.UsccfpClient
    ''' <summary>
    ''' Starts as an empty record and is replaced by whatever GetPartner returns, so later reads see
    ''' the server's values.
    ''' </summary>
    Dim partner As New TeltaTia.Vertical.Usccfp.WC_PelnovelPartnerDto

    Private Sub frmUsccfp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)

        ' Raises the limit to the largest 32-bit integer, so any stored id can be shown without
        ' the control rejecting it.
        numUSChamberId.Maximum = 2147483647

        tcUsChamber.SelectedIndex = 0

        Dim states As New CALLANIXStateList
        states.PopulateDropDownListWithStates(ddState)

        LoadPartnerData()

        ' The worker reloads the partner off the UI thread, and only its completion handler writes
        ' to the controls.
        Dim BW1 As New System.ComponentModel.BackgroundWorker
        AddHandler BW1.DoWork, AddressOf BW1_DoWork
        AddHandler BW1.RunWorkerCompleted, AddressOf BW1_Completed
        BW1.RunWorkerAsync()
    End Sub

    Private Sub chkEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnable.CheckedChanged

        ShowTabsEnableDisableSave(chkEnable.Checked)

        ' Prefilling only happens when the loaded partner has a blank organisation name, so a
        ' record already on the server is never overwritten here.
        If chkEnable.Checked Then
            'Pre-populate data only if some data is not already there.
            If (partner.OrgName.Trim = "") Then

                Dim AssociationRecord = WC_AssociationInfoManager.GetAssociationInfoObject
                Dim wcUserObject = WC_UserManager.GetUserByUserNum(WC_ApplicationManager.ApplicationInstance.WC_UserNum)

                Dim nameUtilities As New WC_NameUtilities
                ' The user's full name is split into first and last parts to fill the two contact
                ' name boxes.
                Dim wcNameObject As WC_NameObject = WC_NameUtilities.ParseNameForIndividual(wcUserObject.FullName)

                txtOrgName.Text = AssociationRecord.OrgName
                txtAddress1.Text = AssociationRecord.Address1
                txtAddress2.Text = AssociationRecord.Address2
                txtCity.Text = AssociationRecord.City
                ddState.Text = AssociationRecord.State
                txtZip.Text = AssociationRecord.Zip
                txtZipExt.Text = AssociationRecord.ZipExt
                txtWebsite.Text = AssociationRecord.Website

                txtContactFirstName.Text = wcNameObject.FirstName
                txtContactLastName.Text = wcNameObject.LastName
                txtContactTitle.Text = "" ' Can't pre-populate on USChamber.

                txtContactEmail.Text = wcUserObject.Email
                txtContactPhone.Text = AssociationRecord.Phone

            End If
        End If

    End Sub

    Private Sub tcUsChamber_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tcUsChamber.SelectedIndexChanged

    End Sub

    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        LoadPartnerData()
    End Sub
    Private Sub BW1_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' A failed load shows the exception message and leaves the controls as they were, so
        ' UpdateUIWithPartnerData never runs on a failed fetch.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        Else
            UpdateUIWithPartnerData()
        End If
    End Sub

    Private Sub LoadPartnerData()
        Dim customerId = WC_ApplicationManager.ApplicationInstance.CustomerID
        partner = _webApiUsccfpClient.GetPartner(customerId)

        ' The stored password is decrypted only when sync is on and the value is not blank;
        ' otherwise it stays as returned.
        If partner.PelnovelSyncEnabled Then
            If Not partner.RequestedPassword.Trim = "" Then
                partner.RequestedPassword = WC_EncryptionStrongManager.Decrypt(partner.RequestedPassword)
            End If
        End If
    End Sub
    Private Sub UpdateUIWithPartnerData()

        If partner.PelnovelSyncEnabled Then
            chkEnable.Checked = True
        Else
            chkEnable.Checked = False
        End If

        ' Called after the check box is set so the tab set and Save button follow the loaded sync
        ' flag.
        ShowTabsEnableDisableSave(chkEnable.Checked)

        txtOrgName.Text = partner.OrgName
        numUSChamberId.Value = partner.UsChamberId
        txtAddress1.Text = partner.Address1
        txtAddress2.Text = partner.Address2
        txtCity.Text = partner.City
        ddState.Text = partner.State
        txtZip.Text = partner.Zip
        txtZipExt.Text = partner.ZipExt
        txtWebsite.Text = partner.Website
        txtContactFirstName.Text = partner.ContactFirstName
        txtContactLastName.Text = partner.ContactLastName
        txtContactTitle.Text = partner.ContactTitle
        txtContactEmail.Text = partner.ContactEmail
        txtContactPhone.Text = partner.Phone
        txtRequestedPassword.Text = partner.RequestedPassword
        txtCountry.Text = partner.Country

        chkOverrideMemberFormula.Checked = partner.PelnovelOverrideMemberFormula
        txtMemberFormula.Text = partner.PelnovelMemberFormula

    End Sub

    Private Sub ShowTabsEnableDisableSave(SyncAgreement As Boolean)
        ' Enabling adds both detail tabs and selects the first of them at index 1; disabling
        ' selects index 0 before removing them so the selection never rests on a removed page.
        If SyncAgreement Then

            tcUsChamber.TabPages.Add(tpContactInfo)
            tcUsChamber.TabPages.Add(tpMemberFormula)
            tcUsChamber.SelectedIndex = 1
            cmdSave.Enabled = True

        Else
            tcUsChamber.SelectedIndex = 0
            tcUsChamber.TabPages.Remove(tpContactInfo)
            tcUsChamber.TabPages.Remove(tpMemberFormula)
            cmdSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies every control into the shared partner, stamping it with the current user name,
    ''' customer id and profile id from the application instance.
    ''' </summary>
    Private Sub PersistDataFromUI()

        partner.PelnovelSyncEnabled = chkEnable.Checked
        partner.PelnovelSyncEnabledBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        partner.PelnovelCustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
        partner.WelraNoProfileId = WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID
        partner.PelnovelOverrideMemberFormula = chkOverrideMemberFormula.Checked
        partner.PelnovelMemberFormula = txtMemberFormula.Text

        partner.OrgName = txtOrgName.Text
        ' The numeric control's Decimal value is assigned to the partner's id field.
        partner.UsChamberId = numUSChamberId.Value
        partner.Address1 = txtAddress1.Text
        partner.Address2 = txtAddress2.Text
        partner.City = txtCity.Text
        partner.State = ddState.Text
        partner.Zip = txtZip.Text
        partner.ZipExt = txtZipExt.Text
        partner.Website = txtWebsite.Text
        partner.ContactFirstName = txtContactFirstName.Text
        partner.ContactLastName = txtContactLastName.Text
        partner.ContactTitle = txtContactTitle.Text
        partner.ContactEmail = txtContactEmail.Text
        partner.Phone = txtContactPhone.Text
        partner.RequestedPassword = txtRequestedPassword.Text
        partner.Country = txtCountry.Text

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor

        Try
            ' With the override unchecked this is always True and makes no server call; with it
            ' checked an invalid formula shows the server's message and skips the whole save.
            If (ValidateFormulaIfNescessary(False) = True) Then

                ' Runs before the required-field checks, so the partner already holds the edited
                ' values even when a check below throws.
                PersistDataFromUI()

                ' Each blank required field throws, and the Catch below shows its message as the
                ' error, ending the save before the upsert.
                If txtOrgName.Text.Trim = "" Then Throw New NotSupportedException("Org Name must be a valid value.")
                If txtAddress1.Text.Trim = "" Then Throw New NotSupportedException("Address1 must be a valid value.")
                If txtCity.Text.Trim = "" Then Throw New NotSupportedException("City must be a valid value.")
                If ddState.Text.Trim = "" Then Throw New NotSupportedException("State must be a valid value.")
                If txtZip.Text.Trim = "" Then Throw New NotSupportedException("Zip must be a valid value.")
                If txtContactPhone.Text.Trim = "" Then Throw New NotSupportedException("Contact Phone must be a valid value.")
                If txtContactEmail.Text.Trim = "" Then Throw New NotSupportedException("Partner Email must be a valid value.")
                If txtContactFirstName.Text.Trim = "" Then Throw New NotSupportedException("Contact First Name must be a valid value.")
                If txtContactLastName.Text.Trim = "" Then Throw New NotSupportedException("Contact Last Name must be a valid value.")
                If txtRequestedPassword.Text.Trim = "" Then Throw New NotSupportedException("Partner Password must be a valid value.")

                Dim pelnovelPartnerUpsetDto As New TeltaTia.Vertical.Usccfp.WC_PelnovelPartnerSyncUpsertDto
                ' The partner's values are copied into a separate upsert DTO, which is what gets
                ' sent to the server.
                WC_ObjectHelper.CopyProperties(partner, pelnovelPartnerUpsetDto)
                _webApiUsccfpClient.UpsertPartner(pelnovelPartnerUpsetDto)

                MessageBox.Show("US Chamber Federated Partnership Information Saved.", "Message")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        End Try

        ' Reached on both success and error, because the Catch swallows the exception.
        Cursor = Cursors.Default
    End Sub

    Private Sub lnkLogin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLogin.LinkClicked
        Dim webAddress As String = "https://www.uschamberfederation.com"
        ' Hands the address to the operating system so it opens outside the form.
        Process.Start(webAddress)
    End Sub

    Private Sub chkOverrideMemberFormula_CheckedChanged(sender As Object, e As EventArgs) Handles chkOverrideMemberFormula.CheckedChanged
        ' The formula box is editable only while the override is checked, matching when
        ' ValidateFormulaIfNescessary calls the server.
        txtMemberFormula.Enabled = chkOverrideMemberFormula.Checked
    End Sub

    Private Sub btnValidate_Click(sender As Object, e As EventArgs) Handles btnValidate.Click
        ' Passing True makes a valid formula show a confirmation, which the save path suppresses.
        ValidateFormulaIfNescessary(True)
    End Sub

    ''' <summary>
    ''' Returns True unless the override is checked and the server reports the formula invalid; for
    ''' example, a checked override with IsValid False shows the message and returns False.
    ''' </summary>
    Private Function ValidateFormulaIfNescessary(showSuccessmessage As Boolean)
        Dim ok = True
        If (chkOverrideMemberFormula.Checked) Then
            Dim validateMemberFormulaDto As New TeltaTia.Vertical.Usccfp.WC_PelnovelMemberFormulatDto
            validateMemberFormulaDto.PelnovelCustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
            validateMemberFormulaDto.Formula = txtMemberFormula.Text
            Dim pelnovelValidateMemberFormulaResult As TeltaTia.Vertical.Usccfp.WC_PelnovelMemberFormulaResultDto = _webApiUsccfpClient.ValidateMemberFormula(validateMemberFormulaDto)
            ok = pelnovelValidateMemberFormulaResult.IsValid
            If (Not ok) Then
                MessageBox.Show(pelnovelValidateMemberFormulaResult.Message, "Error")
            Else
                If showSuccessmessage Then
                    MessageBox.Show("Formula is valid.", "Message")
                End If
            End If
        End If

        Return ok
    End Function

    Private Sub lnkHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        Dim webAddress As String = "https://www.uschamberfederation.com/PelnovelSyncHelp.html"
        Process.Start(webAddress)
    End Sub
End Class
