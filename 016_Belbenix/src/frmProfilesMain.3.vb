' Partial code of the profile editing form that loads profile data, configures tabs and controls
' from license and configuration checks, and watches for unsaved edits. On load, the profile,
' member and note tables are registered for watching and a timer starts; each tick runs a
' background worker that marshals back to the UI thread to call HasChanges and enable or disable
' the save button. HasChanges compares original and current row values, checks the embedded
' profile-type controls and the working profile-type objects, then stretches or shrinks the timer
' interval according to how long the check took. ConfirmSave and the close handler use the same
' dirtiness checks to offer saving, and the email and custom URL helpers keep the primary email
' and an embedded browser in step with the current profile ID.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Belbenix.XCeed.Grid
Imports Belbenix.XCeed.Reporting
Imports BelreNo
Imports BelreNo.WC_Data
Imports BelreNo.WC_ObjectHelper
Imports WelviNo
Imports TeltaTia
Imports Xceed.Grid
Imports Xceed.Grid.Collections
Imports Xceed.Grid.ColumnArrangement
Imports Xceed.Grid.Interop
Imports Xceed.Grid.ListBox

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm


#Region " Form Variables"
#Region " Organizational "
    Public WithEvents lnkProfileView As LinkLabel

#End Region
#Region " Properties "
    ''' <summary>
    ''' Out-of-range indexes, negative or at least TabCount, are ignored, leaving the current tab
    ''' selected.
    ''' </summary>
    Public Sub SetSelectedTab(TabIndex As Integer)
        If TabIndex >= 0 AndAlso TabIndex < TabControl1.TabCount Then
            TabControl1.SelectedIndex = TabIndex
        End If
    End Sub
#End Region


#End Region

#Region " Form Load/Close "
    Private Sub frmProfiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The tables must be registered before the timer starts, because each tick's HasChanges
        ' walks this list.
        mobj_WatchedTables = New List(Of DataTable)
        mobj_WatchedTables.Add(DsProfiles1.Tables("Profile"))
        mobj_WatchedTables.Add(DsMember1.Member)
        mobj_WatchedTables.Add(DsProfileNotes1.ProfileNotes)

        ChangeTimer.Interval = mint_ChangeTimerMinInterval
        ChangeTimer.Start()

        GetSetUp()

        ' The conversion to Short keeps the subtraction signed: with a background red of 10 and a
        ' foreground red of 250 the stored difference is -240.
        mint_rDistance = CShort(savedLabel.BackColor.R) - savedLabel.ForeColor.R
        mint_gDistance = CShort(savedLabel.BackColor.G) - savedLabel.ForeColor.G
        mint_bDistance = CShort(savedLabel.BackColor.B) - savedLabel.ForeColor.B

        ' The original colors of savedLabel, chkMember and lnkDropMember are captured here, after
        ' GetSetUp has applied the form defaults.
        mobj_FadeLabelstartColor = savedLabel.ForeColor
        mobj_chkMemberEnabledColor = chkMember.ForeColor
        mobj_linkEnabledColor = lnkDropMember.LinkColor

        Cursor = Cursors.Default
    End Sub
    Private Sub ChangeTimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeTimer.Tick

        ' The IsBusy check stops a second check from starting while the previous one is still
        ' running, and read-only users never run the check.
        If mbol_HasWriteAccess AndAlso Not ChangeDetectionBackgroundWorker.IsBusy Then
            ChangeDetectionBackgroundWorker.RunWorkerAsync()
        End If

    End Sub
    Private Sub ChangeDetectionBackgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles ChangeDetectionBackgroundWorker.DoWork
        ' The work is invoked back onto the UI thread because it reads bound controls and sets
        ' cmdSave.Enabled; it is skipped while a save is in progress so the button state is not
        ' changed mid-save.
        Me.Invoke(
            Sub()
                If Not mbol_Saving Then
                    cmdSave.Enabled = HasChanges()
                    EnableDisableMemberCheckboxBasedOnFormIsDirtiness()
                End If
            End Sub)
    End Sub
    ''' <summary>
    ''' Every child of these three containers must implement IProfileVerticalUserControl, since For
    ''' Each casts each item. Once any control reports dirty the result stays True, and each loop
    ''' stops at its first dirty control.
    ''' </summary>
    Private Function IsHotZoneDirty() As Boolean
        Dim result As Boolean = False
        For Each hotZoneControl As IProfileVerticalUserControl In tpProfileType.Controls
            If hotZoneControl.IsDirty Then
                result = hotZoneControl.IsDirty
                Exit For
            End If
        Next
        For Each hotZoneControl As IProfileVerticalUserControl In scProfileTypeInfo.Panel1.Controls
            If hotZoneControl.IsDirty Then
                result = hotZoneControl.IsDirty
                Exit For
            End If
        Next
        For Each hotZoneControl As IProfileVerticalUserControl In tpHBA.Controls
            If hotZoneControl.IsDirty Then
                result = hotZoneControl.IsDirty
                Exit For
            End If
        Next
        Return result

    End Function
    ''' <summary>
    ''' This descends through nested containers via ActiveControl until it reaches a control that is
    ''' not a container. If a container has no active control, the recursive call receives Nothing,
    ''' TryCast yields Nothing, and Nothing is returned.
    ''' </summary>
    Private Function GetFocusedControl(control As Control) As Control

        Dim container = TryCast(control, ContainerControl)
        Return If(container IsNot Nothing,
               GetFocusedControl(container.ActiveControl),
               control)

    End Function
    Private Sub SaveFocusedControl()

        ' Pending edits are pushed only while the save button is still disabled, so HasChanges can
        ' notice an edit that has not yet been written to the data source.
        If Not cmdSave.Enabled AndAlso ActiveControl IsNot Nothing Then
            Dim focusedControl As Control = GetFocusedControl(ActiveControl)
            If focusedControl IsNot Nothing Then
                Dim combo As ComboBox = TryCast(focusedControl, ComboBox)
                ' A combo box whose list is still dropped down is left alone, so a value is not
                ' committed while the user is still choosing.
                If combo Is Nothing OrElse Not combo.DroppedDown Then
                    For Each binding As Binding In focusedControl.DataBindings

                        ' WriteValue copies the control's current value into the bound data row,
                        ' which is what the row comparison in HasChanges reads.
                        binding.WriteValue()
                    Next
                End If
            End If
        End If

    End Sub
#Region " Detect Changes and Dirty "

#Region " Methods "
    Private Function HasChanges() As Boolean
        Dim now = DateTime.Now
        'this needs to happen every timer interval because enter/leave events are not currently working on the control that is focused. This helps with that missed event.

        SaveFocusedControl()

        ' A forced dirty flag short-circuits all comparisons and leaves the timer interval
        ' unchanged.
        If mbol_ForceIsDirty Then Return True

        For Each tbl As DataTable In mobj_WatchedTables
            For Each row As System.Data.DataRow In tbl.Rows
                If (row.HasVersion(DataRowVersion.Original)) Then
                    For col As Integer = 0 To tbl.Columns.Count - 1
                        ' Username and password columns are excluded, so changes to them never
                        ' count as unsaved edits.
                        If tbl.Columns(col).ColumnName.ToLower.Trim <> "username" And tbl.Columns(col).ColumnName.ToLower.Trim <> "password" Then
                            Dim oldValue As Object = row(col, DataRowVersion.Original)
                            Dim newValue As Object = row(col)
                            ' A change counts in three cases: null became a value that differs
                            ' from its DefaultValue, a value that differs from its DefaultValue
                            ' became null, or both are non-null and unequal. Moving between null
                            ' and the default value is therefore not reported as a change.
                            If (Convert.IsDBNull(oldValue) AndAlso Not Convert.IsDBNull(newValue) AndAlso (DefaultValue(newValue) <> newValue)) OrElse (Not Convert.IsDBNull(oldValue) AndAlso Convert.IsDBNull(newValue) AndAlso (DefaultValue(oldValue) <> oldValue)) OrElse (Not Convert.IsDBNull(oldValue) AndAlso Not Convert.IsDBNull(newValue) AndAlso newValue <> oldValue) Then
                                Return True
                            End If
                        End If
                    Next
                ElseIf (row.RowState = DataRowState.Added) Then
                    ' Newly added rows have no original version, so any added row counts as a
                    ' change.
                    Return True
                End If
            Next
        Next
        If IsHotZoneDirty() Then
            Return True
        End If

        ' Only working profile-type values that are WC_DataStructureBase are asked for changed
        ' persistent properties; other values are skipped.
        For Each value In mobj_WorkingProfileTypes.Values
            If TypeOf value Is TeltaTia.WC_DataStructureBase Then
                Dim collection = CType(value, TeltaTia.WC_DataStructureBase).GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges(Nothing)
                If collection.Count > 0 Then
                    Return True
                End If
            End If
        Next

        ' The timer is retuned only when nothing changed, because every change path returns
        ' earlier.
        Dim nowDiff = DateTime.Now - now

        If nowDiff.TotalMilliseconds > 0 Then
            ' The interval grows with the cost of the scan. If the minimum were 500 ms and the
            ' scan took 150 ms, the interval would become 500 + 300 = 800 ms, then be capped at
            ' the maximum.
            ChangeTimer.Interval = CInt(mint_ChangeTimerMinInterval + nowDiff.TotalMilliseconds * 2)
            ChangeTimer.Interval = Math.Min(CInt(mint_ChangeTimerMaxInterval), ChangeTimer.Interval)
        Else
            If (ChangeTimer.Interval > mint_ChangeTimerMinInterval) Then ChangeTimer.Interval = mint_ChangeTimerMinInterval
        End If

        Return False
    End Function

    ''' <summary>
    ''' True means the caller may proceed. No keeps True without saving, Cancel gives False, and Yes
    ''' gives whatever mbol_SaveSucceeded holds after SaveProfile; an exception from SaveProfile
    ''' still propagates after the Finally block.
    ''' </summary>
    Public Function ConfirmSave() As Boolean
        Dim result = True
        Dim hotZoneDirty = IsHotZoneDirty()
        ' Users without write access are never prompted, so the result stays True for them.
        If (HasChanges() OrElse hotZoneDirty) AndAlso mbol_HasWriteAccess Then
            Dim dr = MessageBox.Show("You have unsaved changes. Would you like to save them?", "Changes Detected", MessageBoxButtons.YesNoCancel)
            If dr = DialogResult.Yes Then
                Try
                    SaveProfile(True)
                Finally
                    result = mbol_SaveSucceeded
                End Try
            End If
            If dr = DialogResult.Cancel Then
                result = False
            End If
        End If
        Return result
    End Function
#End Region
#End Region
    ''' <summary>
    ''' This handles Closed, so the form is already closing and the prompt here can only save, not
    ''' cancel the close.
    ''' </summary>
    Private Sub frmProfiles_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        'Ensures If binding manager its currently editing is closed then edit takes place. 
        Me.BindingContext(DsProfiles1, "Profile").EndCurrentEdit()

        Dim tabControlDirty = False
        If tpProfileType.Controls.Count > 0 Then
            ' Only the first control on tpProfileType is checked here, unlike IsHotZoneDirty,
            ' which checks every control in three containers.
            tabControlDirty = CType(tpProfileType.Controls(0), IProfileVerticalUserControl).IsDirty
        End If

        If DsProfiles1.HasChanges Or tabControlDirty Then
            ' The prompt appears only while the save button is enabled, which the change timer
            ' keeps in step with HasChanges.
            If cmdSave.Enabled = True Then
                Dim iResp As String
                iResp = MessageBox.Show("Would you like to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
                ' MessageBox.Show returns a DialogResult, and its ToString of "Yes" is compared
                ' here.
                If iResp = "Yes" Then
                    UpdateProfileTable()
                End If
            End If
        End If

        ' Any open invoices form reloads its child records so it reflects edits made in this
        ' profile.
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmInvoicesMain" Then
                CType(frm, frmInvoicesMain).GetInvoiceChildRecords()
            End If
        Next

    End Sub

#End Region

#Region " Setup "
    Friend Sub GetSetUp()

        Dim fset As New FormSetUp
        fset.ApplyDefaults(Me)
        lnkDropMember.BringToFront()
        lnkAddMember.BringToFront()
        savedLabel.BringToFront()

        Dim objWebUtil As New IG_WebUtilities
        mstr_WebsiteRootFolder = objWebUtil.GetWebsiteRootFolder()

        GetUsersDropDownItems()
        GetProfileStatus()

        ' The membership-level combo is bound before GetMembershipLevels fills its source, and it
        ' is shown and enabled only when the license allows membership level management.
        _hasMembershipLevelManagement = WC_WindowsFormApplication.GetProductLicenseManager.HasMembershipLevelManagement
        cbMembershipLevel.DataSource = _membershipLevelDdSource
        cbMembershipLevel.DisplayMember = "Name"
        cbMembershipLevel.ValueMember = "MembershipLevelId"
        cbMembershipLevel.Visible = _hasMembershipLevelManagement
        cbMembershipLevel.Enabled = _hasMembershipLevelManagement
        lblMembershipLevel.Visible = _hasMembershipLevelManagement
        GetMembershipLevels()
        UpdateMembershipLevelIndicator(0)
        If Not UsingLoadProfilesMethod Then
            GetProfiles(txtSQLText.Text, False, True, 0)
        End If
        ' The radio buttons are set from the text of hidden bound text boxes, so GetProfiles must
        ' have filled those boxes first.
        If txtPhoneDefault.Text = "Work" Then
            rdoWork.Checked = True
        Else
            rdoHome.Checked = True
        End If
        If txtOrgCode.Text = "True" Then
            rdoOrg.Checked = True
            rdoInd.Checked = False
        Else
            rdoInd.Checked = True
            rdoOrg.Checked = False
        End If

        Dim iState As New CALLANIXStateList
        iState.PopulateDropDownListWithStates(ddState)
        iState = Nothing

        SetHelpProvider()

        If WC_AssociationInfoManager.IsHba = False Then
            TabControl1.TabPages.Remove(tpHBA)
        Else
            GetHbaData(CInt(txtProfileID.Text))
        End If
        ' With no profile ID loaded, the user is told to pick one and the whole tab control is
        ' disabled.
        If Trim(txtProfileID.Text) = "" Then
            MessageBox.Show("Please select at least 1 profile from the profile browser", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.Enabled = False
        Else
            TabControl1.Enabled = True
        End If

        ' OrgInd is read from the row at the binding manager's current position: organisations
        ' cannot edit personal name fields, and individuals cannot edit the organisation name.
        If CBool(DsProfiles1.Tables(0).Rows(Me.BindingContext(DsProfiles1.Tables(0)).Position).Item("OrgInd")) Then
            txtPrefix.Enabled = False
            txtFName.Enabled = False
            txtMI.Enabled = False
            txtLName.Enabled = False
            txtSuffix.Enabled = False
        Else
            txtOrgName.Enabled = False
        End If

        If chkMember.Checked Then
            chkProspect.Visible = False
        Else
            chkProspect.Visible = True
        End If

        If WC_WindowsFormApplication.GetProductLicenseManager.HasEntityManagement = False Then
            ' Exit For is needed because removing a page shifts the indexes, while the loop bound
            ' was fixed before any removal.
            For i = 0 To TabControl1.TabPages.Count - 1
                If TabControl1.TabPages(i).Text = "Entity" Then
                    TabControl1.TabPages.RemoveAt(i)
                    Exit For
                End If
            Next
        End If

        If Not WC_WindowsFormApplication.GetProductLicenseManager.HasBenefitManagement AndAlso TabControl1.TabPages.Contains(tpProfileBenefits) Then
            TabControl1.TabPages.Remove(tpProfileBenefits)
        End If

        GetConfigSettingUIUpdatesAsync()

        If WC_WindowsFormApplication.GetVersionHelperFlag("IsCertificationModuleEnabled") = False Then
            TabControl1.TabPages.Remove(tpCertifications)
        End If
        ' These flags are set before GetProfileTypeData, so code run from there sees the setup as
        ' complete.
        mbol_InitialLoadComplete = True
        mbol_LoadComplete = True
        mbol_SetupComplete = True
        If _profileTypesSupported Then
            GetProfileTypeData()
        End If

        UpdateEmailFromProfileEmails()

        SetFormSecurity()

        ' hide and disable tasks tab when task module is missing 
        Dim license = New WC_ProductLicenseManager
        If Not license.HasTasks() Then
            TabControl1.TabPages.Remove(tpTasks)
        End If

        ' remove preferred billing method
        If Not license.HasPreferredBillingMethod Then
            Label7.Visible = False
            ddPreferredBillingMethod.Visible = False
        End If

        If Not license.HasCommittees() Then
            lblCommitteesDisabledOverlay.Visible = True
            lblCommitteesDisabledOverlay.BringToFront()
        End If

        ' add civic data tab if ay profiles are associated with it. 
        Dim civicProfileFound = False
        ' Any failure of the count query is swallowed, which leaves civicProfileFound False and
        ' removes the civic tab.
        Try
            Dim data As New WC_Data("")
            If CInt(data.ExecuteScalarCommand("Select count(*) from CivicProfileReps", WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                civicProfileFound = True
            End If
        Catch ex As Exception

        End Try

        If Not civicProfileFound Then
            If TabControl1.TabPages.Contains(tpCivicData) Then
                TabControl1.TabPages.Remove(tpCivicData)
            End If
        Else
            If Not TabControl1.TabPages.Contains(tpCivicData) Then
                ' Pages added here go to the end of the tab strip, not to their designer position.
                TabControl1.TabPages.Add(tpCivicData)
            End If
        End If

        Dim hasVoterVoice As Boolean = _webApiClient.VoterVoice.HasVoterVoice()

        If Not hasVoterVoice Then
            If TabControl1.TabPages.Contains(tpVoterVoice) Then
                TabControl1.TabPages.Remove(tpVoterVoice)
            End If
        Else
            If Not TabControl1.TabPages.Contains(tpVoterVoice) Then
                TabControl1.TabPages.Add(tpVoterVoice)
            End If
        End If


    End Sub
    Public Sub ChangedPrimaryEmail()
        Dim added = False
        ' The first non-null email in the list fills txtEmail, an empty list clears it, and the
        ' profile is then saved without the prompt path.
        For Each email In _emailManager.GetProfileEmailList(CInt(txtProfileID.Text), True)
            If email IsNot Nothing Then
                txtEmail.Text = email.EmailAddress
                added = True
                Exit For
            End If
        Next
        If added = False Then
            txtEmail.Text = ""
        End If
        SaveProfile(False)
    End Sub
    Private Sub UpdateEmailFromProfileEmails()
        Dim emailmgr As New WC_EmailManager
        Dim ProfileEmailManager As New WC_ProfileEmailManager
        Dim emails = _emailManager.GetProfileEmailList(CInt(txtProfileID.Text), True)
        Dim added = False
        For Each email In emails
            If email IsNot Nothing Then
                ' txtEmail is overwritten only when it is empty or invalid, so after a valid
                ' address is taken, later list entries leave it unchanged.
                If txtEmail.Text = "" OrElse Not emailmgr.IsValidEmail(txtEmail.Text) Then
                    txtEmail.Text = email.EmailAddress
                Else
                    If txtEmail.Text.Trim <> email.EmailAddress.Trim Then
                    End If
                End If
                added = True
            End If
        Next

        ' When the profile has no listed emails but txtEmail holds a valid address, that address
        ' is stored as the primary email.
        If Not added AndAlso emailmgr.IsValidEmail(txtEmail.Text) Then
            If emailmgr.IsValidEmail(txtEmail.Text) Then
                ' insert primary email
                Dim email As New WelviNo.WC_ProfileEmail
                email.EmailAddress = txtEmail.Text
                email.IsPrimary = True
                email.EmailAddressTypeID = BelreNo.WC_ProfileEmailManager.DefaultProfileEmailTypeID
                email.ProfileID = CInt(txtProfileID.Text)
                BelreNo.WC_ProfileEmailManager.UpdateOrInsertEmailAsPrimaryEmail(txtEmail.Text.Trim, CInt(txtProfileID.Text), Nothing, Nothing)
            End If
        End If
    End Sub
    Private Sub SaveEmailAsPrimaryEmail()
        BelreNo.WC_ProfileEmailManager.UpdateOrInsertEmailAsPrimaryEmail(txtEmail.Text.Trim, CInt(txtProfileID.Text), Nothing, Nothing)
    End Sub

    Private Sub SetHelpProvider()

    End Sub
    ''' <summary>
    ''' Nothing happens when the configured URL is blank, which leaves the tab without a browser.
    ''' </summary>
    Private Sub RefreshCustomURLTab()
        Dim configSettingManager = CType(WC_WindowsFormApplication.GetWPFApplicationHelperObject.GetConfigSettingManager, WC_ConfigSettingManager)
        Dim customUrl As String = CStr(configSettingManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.SmartClientSettings, WC_ConfigSetting.SmartClientSettings.CustomProfileFormTabUrl))
        If customUrl.Trim <> "" Then
            Dim browser As WebBrowser
            ' The browser is created only once, and the Navigate call below always uses the tab's
            ' first child control.
            If Not tpCustomURL.HasChildren Then
                browser = New WebBrowser() With {
                    .Dock = DockStyle.Fill
                }
                tpCustomURL.Controls.Add(browser)
            End If

            customUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(customUrl, "ProfileID", txtProfileID.Text)
            ' A logon token for the current application user is appended only when the configured
            ' URL already carries a token parameter.
            If WC_QueryStringHelper.QueyrstringParameterExists("token", customUrl) Then
                Dim logonManager As New WC_LogonManager
                Dim logonUrl = logonManager.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)
                customUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(customUrl, "token", logonUrl)
            End If

            Dim tab As New TabPage
            Dim cBrowser As WebBrowser = CType(tpCustomURL.Controls.Item(0), WebBrowser)
            cBrowser.Navigate(customUrl)

        End If

    End Sub
#End Region

End Class
