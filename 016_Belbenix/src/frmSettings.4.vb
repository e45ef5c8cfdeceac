' Handles several tabs of the settings form, sharing only its controls and the first row of
' DsSettings1's first table. The dashboard tab fills its fields with built-in defaults and then
' overwrites them from the saved DashboardSettings row for the user picked in
' ddDashboardSettingsUsers. The ARB checkbox may ask for enablement, then reveals or hides the
' Silent Post URL and missing-transaction recovery controls. The Informz and MailChimp
' affiliation-code list boxes mirror database rows, with each add or remove written through a
' manager before the list box changes. Most handlers log failures through IG_Error and show the
' message, so the form stays open.
Imports System.Data.SqlClient
Imports WC_Comm
Imports BelreNo
Imports WelviNo
Imports ElsaRo

Partial Public Class frmSettings
    Inherits WC_WindowsForm

#Region " Executive Dashboard Tab "
    ''' <summary>
    ''' Defaults are written first so a user with no saved row still sees a complete tab. The query
    ''' then returns at most one row, which overwrites every field. If ddDashboardSettingsUsers has
    ''' no selection or a non-numeric value, the CLng conversion throws, and the catch below reports
    ''' it.
    ''' </summary>
    Private Sub GetCurrentUserDashboardSettings()
        Try


            'Get Default Values first
            txtMembershipExecutiveSummaryTitle.Text = "Membership Executive Dashboard"
            ' Each default group label pairs with the Value box below it, and the number in that
            ' box matches the top of the label's range. For example, "26 To 50 Employees" pairs
            ' with 50. The others label covers everything past group 5's 200.
            txtMembershipExecutiveSummaryGroup1Label.Text = "25 Employees Or Less"
            txtMembershipExecutiveSummaryGroup2Label.Text = "26 To 50 Employees"
            txtMembershipExecutiveSummaryGroup3Label.Text = "51 To 100 Employees"
            txtMembershipExecutiveSummaryGroup4label.Text = "101 To 150 Employees"
            txtMembershipExecutiveSummaryGroup5Label.Text = "151 To 200 Employees"

            txtMembershipExecutiveSummaryGroup1Value.Text = "25"
            txtMembershipExecutiveSummaryGroup2Value.Text = "50"
            txtMembershipExecutiveSummarygroup3Value.Text = "100"
            txtMembershipExecutiveSummaryGroup4Value.Text = "150"
            txtMembershipExecutiveSummaryGroup5Value.Text = "200"
            txtMembershipExecutiveSummaryOthersLbel.Text = "201 Employees Or More"

            txtReferralSummaryExecutiveDashboardTitle.Text = "Referral Executive Dashboard"
            txtReferralSummaryExecutiveDashboardRefreshRate.Text = "5"
            txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Text = "Other Referrals"
            txtReferralSummaryExecutiveDashboardTopN.Text = "5"
            chkShowReferralSummaryExecutiveDashboard.Checked = True
            chkShowMembershipExecutiveDashboard.Checked = True

            'Now get saved settings for the selected user
            Dim gdGetData As New IG_Data("")
            ' Usernum is converted through CLng before it is concatenated, so only a whole number
            ' reaches the SQL text.
            gdGetData.OpenDataReader("Select top 1 * From DashboardSettings Where Usernum = " & CLng(ddDashboardSettingsUsers.SelectedValue.ToString).ToString)
            ' Because of "top 1", this loop runs once when a row exists and not at all when none
            ' does. With no row, the defaults above stay in place.
            While gdGetData.DataReader.Read
                ' A NULL column comes back as DBNull, whose ToString is an empty string. A saved
                ' NULL therefore blanks the field instead of keeping its default.
                txtMembershipExecutiveSummaryTitle.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountDashboardTitle").ToString
                txtMembershipExecutiveSummaryGroup1Label.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup1Label").ToString
                txtMembershipExecutiveSummaryGroup2Label.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup2Label").ToString
                txtMembershipExecutiveSummaryGroup3Label.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup3Label").ToString
                txtMembershipExecutiveSummaryGroup4label.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup4Label").ToString
                txtMembershipExecutiveSummaryGroup5Label.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup5Label").ToString

                txtMembershipExecutiveSummaryGroup1Value.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup1Value").ToString
                txtMembershipExecutiveSummaryGroup2Value.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup2Value").ToString
                txtMembershipExecutiveSummarygroup3Value.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup3Value").ToString
                txtMembershipExecutiveSummaryGroup4Value.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup4Value").ToString
                txtMembershipExecutiveSummaryGroup5Value.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroup5Value").ToString
                txtMembershipExecutiveSummaryOthersLbel.Text = gdGetData.DataReader.Item("MembershipDistributionByEmployeeCountGroupOthersLabel").ToString


                txtReferralSummaryExecutiveDashboardTitle.Text = gdGetData.DataReader.Item("ReferralSummaryDashboardTitle").ToString
                txtReferralSummaryExecutiveDashboardRefreshRate.Text = gdGetData.DataReader.Item("ReferralSummaryDataRefreshRate").ToString
                txtReferralSummaryExecutiveDashboardOtherReferralsLabel.Text = gdGetData.DataReader.Item("ReferralSummaryOthersGroupName").ToString

                txtReferralSummaryExecutiveDashboardTopN.Text = gdGetData.DataReader.Item("ReferralSummaryTopN").ToString
                ' The stored value is converted implicitly to Boolean. A NULL here raises an
                ' exception that the catch reports, and the fields already copied from this row
                ' remain filled.
                chkShowReferralSummaryExecutiveDashboard.Checked = gdGetData.DataReader.Item("ShowReferralSummary")
                chkShowMembershipExecutiveDashboard.Checked = gdGetData.DataReader.Item("ShowMembershipDistributionByEmployeeCount")
            End While
            gdGetData.CloseDataReader()
            gdGetData.Dispose()


        Catch ex As Exception
            ' Records the failure with time, user, database, stack trace, message, inner exception
            ' and form name. It then shows the message to the user. The same block is repeated in
            ' the handlers below.
            Dim errors As New IG_Error
            errors.ErrorDate = Date.Now.ToString : errors.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username : errors.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog : errors.StackTrace = ex.StackTrace
            errors.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errors.InnerException = ex.InnerException.ToString
            errors.FormName = Me.Name
            errors.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the dashboard fields each time a different user is chosen. Any unsaved edits in
    ''' those fields are replaced by that user's saved values or by the defaults.
    ''' </summary>
    Private Sub ddDashboardSettingsUsers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddDashboardSettingsUsers.SelectedIndexChanged
        Try
            GetCurrentUserDashboardSettings()
        Catch ex As Exception
            Dim errors As New IG_Error
            errors.ErrorDate = Date.Now.ToString : errors.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username : errors.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog : errors.StackTrace = ex.StackTrace
            errors.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errors.InnerException = ex.InnerException.ToString
            errors.FormName = Me.Name
            errors.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Save is turned off only while the tab captioned exactly "Dashboard Settings" is showing.
    ''' Renaming that tab's caption changes this behavior.
    ''' </summary>
    Private Sub Tabcontrol1_SelecIndexChanged_Click(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.Text = "Dashboard Settings" Then
            cmdSave.Enabled = False
        Else
            cmdSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' UpdateSettingsTable runs before the GP object is built and tested. The test only returns
    ''' true or false, which picks the success or failure message. The cursor reset after the Try
    ''' runs on both paths because every exception is caught.
    ''' </summary>
    Private Sub cmbConnectToMicrosoftDynamics_Click(sender As Object, e As EventArgs) Handles cmbConnectToMicrosoftDynamics.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim test As Boolean
            UpdateSettingsTable()
            Dim gpSettings As New IG_MicrosoftDynamics_GP("")
            test = gpSettings.TestConnectToGP()
            If test Then
                MessageBox.Show("Connect to Microsoft Dynamics succeded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Connect to Microsoft Dynamics failed.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Dim errors As New IG_Error
            errors.ErrorDate = Date.Now.ToString : errors.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username : errors.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog : errors.StackTrace = ex.StackTrace
            errors.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errors.InnerException = ex.InnerException.ToString
            errors.FormName = Me.Name
            errors.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the accounting packages form. The wait cursor covers only the time spent creating and
    ''' showing it.
    ''' </summary>
    Private Sub lnkViewAccountingPackages_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkViewAccountingPackages.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim form As New frmAccountingPackages()
            form.ShowInSelvaTix()
        Catch ex As Exception
            Dim errors As New IG_Error
            errors.ErrorDate = Date.Now.ToString : errors.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username : errors.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog : errors.StackTrace = ex.StackTrace
            errors.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errors.InnerException = ex.InnerException.ToString
            errors.FormName = Me.Name
            errors.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Delegates gateway management to the WPF command object. Errors are logged and shown like the
    ''' others, and the cursor is restored afterwards.
    ''' </summary>
    Private Sub lnkCCGateway_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCCGateway.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            WC_WindowsFormApplication.GetWPFCommandObject().CCGateway_ManageCCGateways()
        Catch ex As Exception
            Dim errors As New IG_Error
            errors.ErrorDate = Date.Now.ToString : errors.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username : errors.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog : errors.StackTrace = ex.StackTrace
            errors.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then errors.InnerException = ex.InnerException.ToString
            errors.FormName = Me.Name
            errors.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The lock-out date can be edited only while the lock-out checkbox is ticked.
    ''' </summary>
    Private Sub dteLockOutTransactionDates_CheckedChanged(sender As Object, e As EventArgs) Handles dteLockOutTransactionDates.CheckedChanged
        If dteLockOutTransactionDates.Checked Then
            dteTransactionLockOutDate.Enabled = True
        Else
            dteTransactionLockOutDate.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The ARB request is made only when the box is being ticked while the stored ARBEnabled value
    ''' is false. If the request does not return true, the box is unticked again. That nested change
    ''' re-enters this handler with Checked false, which skips the request and hides the ARB group,
    ''' and the outer call then runs ShowARBInfo again.
    ''' </summary>
    Private Sub chkARBEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkARBEnabled.CheckedChanged

        ' And does not short-circuit, so ARBEnabled is read from row 0 even when the box is being
        ' unticked. DsSettings1 must therefore hold at least one row whenever this event fires.
        If chkARBEnabled.Checked And Not CBool(DsSettings1.Tables(0).Rows(0).Item("ARBEnabled")) Then

            If Not CBool(WC_WindowsFormApplication.GetWPFCommandObject.ARB_ARBRequest()) Then
                chkARBEnabled.Checked = False
            End If
        End If

        ShowARBInfo()

    End Sub

    ''' <summary>
    ''' Shared by the checkbox handler so the setup text, Silent Post URL and recovery controls
    ''' always follow the checkbox state. Unticking hides GroupBox15 and clears the URL.
    ''' </summary>
    Private Sub ShowARBInfo()
        If chkARBEnabled.Checked Then
            txtSilentPostMessage.Text = "Thank you for Beta testing ARB (Automated Recurring Billing).  " &
                "Complete the setup in Authorize.NET:  Select the menu option for ""Account"".  " &
                "Select ""Transaction Format Settings"".  Paste the URL, below, into the ""Silent Post URL"" field.  NOTE: " &
                "If you change your site's Domain name, update the ""Silent Post URL"" setting with the new URL from BelbeNix."
            GroupBox15.Visible = True
            ' The URL is built from the application's HTTPS address, then its website root folder,
            ' then the fixed SilentPost page path.
            txtSilentPostURL.Text = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCEcommerce/SilentPost.aspx"

            Dim ccGatewaysManager As New WC_CCGatewaysManager
            Dim ccGateways = ccGatewaysManager.GetCCGateways()
            ' Recovery is enabled only when at least one configured gateway has AuthNet_ARB set.
            ' With no gateways, Any returns false and the button stays disabled.
            Dim hasArbGateway = ccGateways.Any(Function(x) x.AuthNet_ARB)
            cmdRecoverArb.Enabled = hasArbGateway

            ' Defaults the recovery range to midnight yesterday through midnight today.
            dtArbRecoveryFrom.Value = Date.Now.Date.AddDays(-1)
            dtArbRecoveryTo.Value = Date.Now.Date
        Else
            GroupBox15.Visible = False
            txtSilentPostURL.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Asks the recovery manager for missing ARB transactions in the chosen date range. The
    ''' returned number is treated as a count of transactions found. Any errors the manager
    ''' collected are listed one per line first, and then the found or not-found message is shown as
    ''' well.
    ''' </summary>
    Private Sub cmdRecoverArb_Click(sender As Object, e As EventArgs) Handles cmdRecoverArb.Click

        Dim manager As New WC_ArbRecoveryManager()

        Cursor = Cursors.WaitCursor

        Try
            Dim recoveredAmount = manager.RecoverMissingArbTransactions(dtArbRecoveryFrom.Value, dtArbRecoveryTo.Value)

            If manager.Exceptions.Any() Then
                MessageBox.Show("Some errors occurred while recoverying." & vbCrLf & String.Join(vbCrLf, manager.Exceptions))
            End If

            If recoveredAmount > 0 Then
                MessageBox.Show($"{recoveredAmount} missing ARB transactions have been found and are being processed.", "ARB Recovery")
            Else
                MessageBox.Show($"No missing ARB transactions found.", "ARB Recovery")
            End If
        Catch
            ' The exception is rethrown unchanged, so this handler itself does not report errors.
            ' The Finally block still puts the cursor back.
            Throw
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' The list-box check stops the same code from being listed twice. The database row is written
    ''' before the item is added to the list.
    ''' </summary>
    Private Sub btnAddInformzAffCode_Click(sender As Object, e As EventArgs) Handles btnAddInformzAffCode.Click
        Dim affCode = ddInformzAffCodes.SelectedItem

        If Not lstInformzAffCodes.Items.Contains(affCode) Then
            AddInformzAffCode(affCode)
            lstInformzAffCodes.Items.Add(affCode)
        End If
    End Sub

    ''' <summary>
    ''' Removes the double-clicked code from the database first, then from the list box.
    ''' </summary>
    Private Sub lstInformzAffCodes_DoubleClick(sender As Object, e As EventArgs) Handles lstInformzAffCodes.DoubleClick
        Dim affCode = lstInformzAffCodes.SelectedItem
        RemoveInformzAffCode(affCode)
        lstInformzAffCodes.Items.Remove(affCode)
    End Sub

    ''' <summary>
    ''' Deleting before inserting leaves exactly one row for this code even if the row already
    ''' existed.
    ''' </summary>
    Private Sub AddInformzAffCode(affCode As String)
        Dim mgr As New WC_InformzManager
        Dim affCodeObj As New WC_InformzListsAffCodes
        affCodeObj.AffCode = affCode

        mgr.DeleteInformzAffCode(affCodeObj) 'Delete and add so the list does not contain duplicates
        mgr.InsertInformzAffCode(affCodeObj)
    End Sub

    ''' <summary>
    ''' Builds a lookup object carrying only the code and deletes by it.
    ''' </summary>
    Private Sub RemoveInformzAffCode(affCode As String)
        Dim mgr As New WC_InformzManager
        Dim affCodeObj As New WC_InformzListsAffCodes
        affCodeObj.AffCode = affCode

        mgr.DeleteInformzAffCode(affCodeObj)
    End Sub

    ''' <summary>
    ''' Same flow as the Informz add, against the MailChimp list and manager.
    ''' </summary>
    Private Sub btnAddMailChimpAffCode_Click(sender As Object, e As EventArgs) Handles btnAddMailChimpAffCode.Click
        Dim affCode = ddMailChimpAffCodes.SelectedItem

        If Not lstMailChimpAffCodes.Items.Contains(affCode) Then
            AddMailChimpAffCode(affCode)
            lstMailChimpAffCodes.Items.Add(affCode)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the Informz removal, against the MailChimp list and manager.
    ''' </summary>
    Private Sub lstMailChimpAffCodes_DoubleClick(sender As Object, e As EventArgs) Handles lstMailChimpAffCodes.DoubleClick
        Dim affCode = lstMailChimpAffCodes.SelectedItem
        RemoveMailChimpAffCode(affCode)
        lstMailChimpAffCodes.Items.Remove(affCode)
    End Sub

    ''' <summary>
    ''' Uses the same delete-then-insert step as the Informz version.
    ''' </summary>
    Private Sub AddMailChimpAffCode(affCode As String)
        Dim mgr As New WC_MailChimpManager
        Dim affCodeObj As New WC_MailChimpListsAffCodes
        affCodeObj.AffCode = affCode

        mgr.DeleteMailChimpAffCode(affCodeObj) 'Delete and add so the list does not contain duplicates
        mgr.InsertMailChimpAffCode(affCodeObj)
    End Sub

    ''' <summary>
    ''' Deletes the MailChimp row matching only this code.
    ''' </summary>
    Private Sub RemoveMailChimpAffCode(affCode As String)
        Dim mgr As New WC_MailChimpManager
        Dim affCodeObj As New WC_MailChimpListsAffCodes
        affCodeObj.AffCode = affCode

        mgr.DeleteMailChimpAffCode(affCodeObj)
    End Sub

    ''' <summary>
    ''' One fetch of contact types feeds both the Informz and the MailChimp contact-type drop-downs.
    ''' </summary>
    Private Sub GetContactTypes()
        ddInformzContactType.Items.Clear()

        Dim mgr As New WC_ContactTypeManager
        For Each contactType In mgr.GetContactTypes
            ddInformzContactType.Items.Add(contactType.ContactType)
            ddMailChimpContactType.Items.Add(contactType.ContactType)
        Next
    End Sub

    ''' <summary>
    ''' Both drop-downs are cleared and refilled from one fetch of affiliations. The Informz list
    ''' receives every code.
    ''' </summary>
    Private Sub GetAffCodes()
        ddInformzAffCodes.Items.Clear()
        ddMailChimpAffCodes.Items.Clear()

        Dim mgr As New WC_AffiliationManager
        For Each affiliation In mgr.GetAllAffiliations(True)
            ddInformzAffCodes.Items.Add(affiliation.AffCode)

            ' The MailChimp list leaves out the codes "Member" and "All", so they can never be
            ' added to its list box through btnAddMailChimpAffCode.
            If affiliation.AffCode <> "Member" AndAlso affiliation.AffCode <> "All" Then
                ddMailChimpAffCodes.Items.Add(affiliation.AffCode)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the Informz list box from the saved rows, so it shows exactly what the database
    ''' holds.
    ''' </summary>
    Private Sub GetInformzAffCodes()
        lstInformzAffCodes.Items.Clear()

        Dim mgr As New WC_InformzManager
        For Each affCodeObj In mgr.GetInformzListsAffCodesList()
            lstInformzAffCodes.Items.Add(affCodeObj.AffCode)
        Next
    End Sub

    ''' <summary>
    ''' Reloads the MailChimp list box from the saved rows in the same way.
    ''' </summary>
    Private Sub GetMailChimpAffCodes()
        lstMailChimpAffCodes.Items.Clear()

        Dim mgr As New WC_MailChimpManager
        For Each affCodeObj In mgr.GetMailChimpListsAffCodesList()
            lstMailChimpAffCodes.Items.Add(affCodeObj.AffCode)
        Next
    End Sub

    ''' <summary>
    ''' Collects a label for each required Association Info field that is blank, one per line, in
    ''' the order checked. In VB the = "" comparison is also true for a Nothing string, so unset
    ''' fields count as blank.
    ''' </summary>
    Private Sub ValidateAssociationInfoForMailChimp()
        Dim assocInfo As New WC_AssociationInfo
        assocInfo = WC_AssociationInfoManager.GetAssociationInfoObject()
        Dim fieldsEmpty As String = ""

        If assocInfo.OrgName = "" Then
            fieldsEmpty += "Organization Name" & vbNewLine
        End If
        If assocInfo.Address1 = "" Then
            fieldsEmpty += "Address 1" & vbNewLine
        End If
        If assocInfo.City = "" Then
            fieldsEmpty += "City" & vbNewLine
        End If
        If assocInfo.State = "" Then
            fieldsEmpty += "State/Prov" & vbNewLine
        End If
        If assocInfo.Zip = "" Then
            fieldsEmpty += "Zip" & vbNewLine
        End If
        If assocInfo.Country = "" Then
            fieldsEmpty += "Country" & vbNewLine
        End If
        If assocInfo.Phone = "" Then
            fieldsEmpty += "Phone Number" & vbNewLine
        End If
        If assocInfo.Email = "" Then
            fieldsEmpty += "Email Address" & vbNewLine
        End If
        ' For example, if only City and Phone are blank, the prompt lists "City" then "Phone
        ' Number". Answering Yes opens Association Info, but nothing here checks the fields again
        ' afterwards.
        If fieldsEmpty <> "" Then
            Dim msg As DialogResult = Nothing
            msg = MessageBox.Show("Before you can begin using the MailChimp integration, please fill in the following field(s) in Association Info:" & vbCrLf &
                                   vbCrLf & fieldsEmpty & vbCrLf &
                                               vbCrLf & "Would you like to open Association Info to correct this issue?", "Warning", MessageBoxButtons.YesNo)
            If msg = DialogResult.Yes Then
                Dim newForm As New frmAssociationInfo
                newForm.ShowInSelvaTix()
            End If
        End If
    End Sub


End Class
