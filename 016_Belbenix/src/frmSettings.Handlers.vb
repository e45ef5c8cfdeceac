Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

''' <summary>
''' The settings screen's user list, HTML templates, automatic-receipt settings and dashboard settings,
''' and the handlers of its e-mail, QuickBooks and anonymous-profile fields.
''' </summary>
Partial Public Class frmSettings

    ''' <summary>The users whose dashboard settings can be edited; the current user is chosen first.</summary>
    Private Sub GetUsers()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT UserNum, UserName FROM Users WHERE ISNULL(Inactive, 0) = 0 ORDER BY UserName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddDashboardSettingsUsers.DisplayMember = "UserName"
        ddDashboardSettingsUsers.ValueMember = "UserNum"
        ddDashboardSettingsUsers.DataSource = dt
        ddDashboardSettingsUsers.SelectedValue = WC_ApplicationManager.ApplicationInstance.WC_UserNum
    End Sub

    ''' <summary>The HTML templates (HTMLTemplates) listed by title.</summary>
    Private Sub GetHTMLTemplates()
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT ID, Title, HTML, HTMLTemplateTypeID, Usernum FROM HTMLTemplates ORDER BY Title", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddHTMLTemplates.DisplayMember = "Title"
        ddHTMLTemplates.ValueMember = "ID"
        ddHTMLTemplates.DataSource = dt
        If dt.Rows.Count = 0 Then ClearHTMLTemplate()
    End Sub

    Private Sub ClearHTMLTemplate()
        txtHTMLTemplateID.Text = ""
        txtHTMLTemplateTitle.Text = ""
        txtHTMLTemplateHTML.Text = ""
    End Sub

    Private Sub ddHTMLTemplates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddHTMLTemplates.SelectedIndexChanged
        Dim drv As DataRowView = TryCast(ddHTMLTemplates.SelectedItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        txtHTMLTemplateID.Text = drv("ID").ToString
        txtHTMLTemplateTitle.Text = drv("Title").ToString
        txtHTMLTemplateHTML.Text = drv("HTML").ToString
    End Sub

    Private Sub cmdNewHTMLTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNewHTMLTemplate.Click
        ClearHTMLTemplate()
        txtHTMLTemplateTitle.Focus()
    End Sub

    ''' <summary>Inserts the template on the form (no ID yet) or updates the one shown.</summary>
    Private Sub cmdSaveHTMLTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveHTMLTemplate.Click
        If txtHTMLTemplateTitle.Text.Trim = "" Then
            MessageBox.Show("Please enter a title for the template.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Dim objTemplate As New IG_HTMLTemplates
            objTemplate.Title = txtHTMLTemplateTitle.Text.Trim
            objTemplate.HTML = txtHTMLTemplateHTML.Text
            objTemplate.Usernum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
            Dim drv As DataRowView = TryCast(ddHTMLTemplates.SelectedItem, DataRowView)
            If txtHTMLTemplateID.Text.Trim = "" Then
                objTemplate.InsertHTMLTemplates()
            Else
                objTemplate.ID = CInt(txtHTMLTemplateID.Text)
                If drv IsNot Nothing AndAlso Not IsDBNull(drv("HTMLTemplateTypeID")) Then objTemplate.HTMLTemplateTypeID = CInt(drv("HTMLTemplateTypeID"))
                objTemplate.UpdateHTMLTemplates()
            End If
            Dim iID As Integer = objTemplate.ID
            GetHTMLTemplates()
            ddHTMLTemplates.SelectedValue = iID
            MessageBox.Show("Template Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdDeleteHTMLTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteHTMLTemplate.Click
        If txtHTMLTemplateID.Text.Trim = "" Then Exit Sub
        If MessageBox.Show("Delete the template """ & txtHTMLTemplateTitle.Text & """?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            Dim objTemplate As New IG_HTMLTemplates
            objTemplate.ID = CInt(txtHTMLTemplateID.Text)
            objTemplate.DeleteHTMLTemplates()
            GetHTMLTemplates()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Writes the automatic-receipt fields back into the settings that ApplyConfigSettings showed.</summary>
    Private Sub SaveConfigSettings()
        If mobj_ConfigSettings Is Nothing Then Exit Sub
        Dim values As New Dictionary(Of String, Object) From {
            {WC_ConfigSetting.AutomaticReceiptsSettings.EnableAutomaticReceipts.ToString, cbEnableAutomaticReceipts.Checked},
            {WC_ConfigSetting.AutomaticReceiptsSettings.AutomaticReceiptTextFormat.ToString, txtAutomaticReceiptMessageText.Text},
            {WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSubject.ToString, txtReceiptSubject.Text},
            {WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSenderName.ToString, txtReceiptSenderName.Text},
            {WC_ConfigSetting.AutomaticReceiptsSettings.ReceiptSenderEmail.ToString, txtReceiptSenderEmail.Text}}
        For Each setting As WC_ConfigSetting In mobj_ConfigSettings
            If values.ContainsKey(setting.SettingName) Then setting.SettingValue = values(setting.SettingName)
        Next
        Dim settingsManager As New WC_ConfigSettingManager()
        settingsManager.Save(mobj_ConfigSettings)
    End Sub

    ''' <summary>Saves the dashboard settings of the user chosen (DashboardSettings, one row a user).</summary>
    Private Sub cmdSaveDashboardSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveDashboardSettings.Click
        If ddDashboardSettingsUsers.SelectedValue Is Nothing Then Exit Sub
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                cn.Open()
                Dim tran As SqlTransaction = cn.BeginTransaction
                Dim cmdDelete As New SqlCommand("DELETE FROM DashboardSettings WHERE Usernum = @Usernum", cn, tran)
                cmdDelete.Parameters.AddWithValue("@Usernum", CInt(ddDashboardSettingsUsers.SelectedValue))
                cmdDelete.ExecuteNonQuery()
                Dim cmd As New SqlCommand("INSERT INTO DashboardSettings(Usernum, MembershipDistributionByEmployeeCountDashboardTitle, MembershipDistributionByEmployeeCountGroup1Label, MembershipDistributionByEmployeeCountGroup2Label, MembershipDistributionByEmployeeCountGroup3Label, MembershipDistributionByEmployeeCountGroup4Label, MembershipDistributionByEmployeeCountGroup5Label, " & _
                    "MembershipDistributionByEmployeeCountGroup1Value, MembershipDistributionByEmployeeCountGroup2Value, MembershipDistributionByEmployeeCountGroup3Value, MembershipDistributionByEmployeeCountGroup4Value, MembershipDistributionByEmployeeCountGroup5Value, MembershipDistributionByEmployeeCountGroupOthersLabel, " & _
                    "ReferralSummaryDashboardTitle, ReferralSummaryDataRefreshRate, ReferralSummaryOthersGroupName, ReferralSummaryTopN, ShowReferralSummary, ShowMembershipDistributionByEmployeeCount) " & _
                    "VALUES(@Usernum, @Title, @G1L, @G2L, @G3L, @G4L, @G5L, @G1V, @G2V, @G3V, @G4V, @G5V, @OthersLabel, @RefTitle, @RefRate, @RefOthers, @RefTopN, @ShowRef, @ShowMem)", cn, tran)
                With cmd.Parameters
                    .AddWithValue("@Usernum", CInt(ddDashboardSettingsUsers.SelectedValue))
                    .AddWithValue("@Title", txtMembershipExecutiveSummaryTitle.Text)
                    .AddWithValue("@G1L", txtMembershipExecutiveSummaryGroup1Label.Text)
                    .AddWithValue("@G2L", txtMembershipExecutiveSummaryGroup2Label.Text)
                    .AddWithValue("@G3L", txtMembershipExecutiveSummaryGroup3Label.Text)
                    .AddWithValue("@G4L", txtMembershipExecutiveSummaryGroup4label.Text)
                    .AddWithValue("@G5L", txtMembershipExecutiveSummaryGroup5Label.Text)
                    .AddWithValue("@G1V", Val(txtMembershipExecutiveSummaryGroup1Value.Text))
                    .AddWithValue("@G2V", Val(txtMembershipExecutiveSummaryGroup2Value.Text))
                    .AddWithValue("@G3V", Val(txtMembershipExecutiveSummarygroup3Value.Text))
                    .AddWithValue("@G4V", Val(txtMembershipExecutiveSummaryGroup4Value.Text))
                    .AddWithValue("@G5V", Val(txtMembershipExecutiveSummaryGroup5Value.Text))
                    .AddWithValue("@OthersLabel", txtMembershipExecutiveSummaryOthersLbel.Text)
                    .AddWithValue("@RefTitle", txtReferralSummaryExecutiveDashboardTitle.Text)
                    .AddWithValue("@RefRate", Val(txtReferralSummaryExecutiveDashboardRefreshRate.Text))
                    .AddWithValue("@RefOthers", txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Text)
                    .AddWithValue("@RefTopN", Val(txtReferralSummaryExecutiveDashboardTopN.Text))
                    .AddWithValue("@ShowRef", chkShowReferralSummaryExecutiveDashboard.Checked)
                    .AddWithValue("@ShowMem", chkShowMembershipExecutiveDashboard.Checked)
                End With
                cmd.ExecuteNonQuery()
                tran.Commit()
            End Using
            MessageBox.Show("Dashboard Settings Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    ''' <summary>With the machine's own network credentials, no SMTP user name or password is sent.</summary>
    Private Sub chkSMTPUseLocalNetworkCredentials_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSMTPUseLocalNetworkCredentials.CheckedChanged
        txtSMTPUsername.Enabled = Not chkSMTPUseLocalNetworkCredentials.Checked
        txtSMTPPassword.Enabled = Not chkSMTPUseLocalNetworkCredentials.Checked
    End Sub

    ''' <summary>Only delivery method 2 (copy to a specified directory) uses the pick-up location.</summary>
    Private Sub ddSMTPDeliveryMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddSMTPDeliveryMethod.SelectedIndexChanged
        Dim blnSpecifiedDirectory As Boolean = ddSMTPDeliveryMethod.SelectedValue IsNot Nothing AndAlso IsNumeric(ddSMTPDeliveryMethod.SelectedValue) AndAlso CInt(ddSMTPDeliveryMethod.SelectedValue) = 2
        txtSMTPIckupLocation.Enabled = blnSpecifiedDirectory
        cmdLookUpDirectoryPickUpLocation.Enabled = blnSpecifiedDirectory
    End Sub

    Private Sub cmdLookUpDirectoryPickUpLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookUpDirectoryPickUpLocation.Click
        Using dlg As New FolderBrowserDialog
            dlg.SelectedPath = txtSMTPIckupLocation.Text
            If dlg.ShowDialog() = DialogResult.OK Then txtSMTPIckupLocation.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub cmdLookUQBComFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookUQBComFile.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "QuickBooks Company Files (*.qbw)|*.qbw|All Files (*.*)|*.*"
            dlg.FileName = txtQBCompanyFile.Text
            If dlg.ShowDialog() = DialogResult.OK Then txtQBCompanyFile.Text = dlg.FileName
        End Using
    End Sub

    ''' <summary>
    ''' Picks the profile that anonymous web transactions are recorded under: the profile browser writes the
    ''' chosen ID into the hidden txtAnnonymousProfileReturn (CallingFormsControlToPopulate), which hands it on.
    ''' </summary>
    Private Sub cmdLookUpAnnonymousProfileID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookUpAnnonymousProfileID.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frm As New frmProfilesBrowser
        frm.CallingFormsName = Me.Name
        frm.CallingFormsControlToPopulate = "txtAnnonymousProfileReturn"
        frm.MultipleProfilesToReturn = False
        frm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>The profile ID returned by the lookup goes into the (read-only, bound) anonymous profile field.</summary>
    Private Sub txtAnnonymousProfileReturn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnonymousProfileReturn.TextChanged
        If txtAnnonymousProfileReturn.Text.Trim = "" Then Exit Sub
        txtAnnonymousProfileID.Text = txtAnnonymousProfileReturn.Text.Trim
        Me.BindingContext(DsSettings1, "Settings").EndCurrentEdit()
    End Sub

    ''' <summary>Shows the name of the anonymous profile entered (or that no such profile exists).</summary>
    Private Sub txtAnnonymousProfileID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnonymousProfileID.TextChanged
        Dim iProfileID As Integer = 0
        If Not Integer.TryParse(txtAnnonymousProfileID.Text.Trim, iProfileID) OrElse iProfileID < 1 Then
            lblAnnonymousProfileName.Text = ""
            Exit Sub
        End If
        Dim objProfile As New IG_Profile
        lblAnnonymousProfileName.Text = If(objProfile.IsProfileIDInDatabase(iProfileID), objProfile.GetProfileName(iProfileID), "No profile has this ID")
    End Sub

    ''' <summary>The PayPal IP address is passed with the PayPal user's transactions: it applies only once a user name is set.</summary>
    Private Sub txtPayPalUsername_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayPalUsername.TextChanged
        txtpayPalIPAddress.Enabled = (txtPayPalUsername.Text.Trim <> "")
    End Sub

    ''' <summary>Opens a QuickBooks session with the directory and company file entered, then closes it again.</summary>
    Private Sub cmdConnectToQuickBooks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConnectToQuickBooks.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objQB As New IG_QuickBooks
        Try
            ' ConnectToQuickBooks returns True or throws (with the steps for granting access).
            If objQB.ConnectToQuickBooks(txtQBApplicationDirectory.Text, txtQBCompanyFile.Text) Then
                objQB.CloseQuickBooksConnection()
                MessageBox.Show("Connect to QuickBooks succeeded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ' The payment gateways' sign-up and vendor pages: the same addresses as frmCCGateways' links.
    Private Sub lnkTPN_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTPN.LinkClicked
        System.Diagnostics.Process.Start("http://www.processing.net/")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://lestat.processing.net/cgi-bin/vendortools/menu")
    End Sub

    Private Sub lnkPayPal_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPayPal.LinkClicked
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_registration-run")
    End Sub

    ''' <summary>The fax service (InterFax, IG_Fax) account page, as frmFaxStatus opens it; a new account is made there.</summary>
    Private Sub lnkFaxSignUp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFaxSignUp.LinkClicked
        System.Diagnostics.Process.Start("https://secure.interfax.net/en/login.html")
    End Sub

End Class
