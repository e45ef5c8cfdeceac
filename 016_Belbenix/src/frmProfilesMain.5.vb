' Reloads the data shown on the profile form for the current profile, choosing what to load from
' the caption of the selected tab. The profile ID comes from the bound ID text box. When a control
' reports InvokeRequired, the tab name, state and profile type are taken from the aryList argument
' instead of being read from the control. Most tabs host a borderless child form that is created
' on the first visit and reused afterwards, each time given the profile ID and asked to reload.
' The last profile ID, tab name and profile type ID are stored at the end, so a non-forced call
' can return early when none of them changed. Exceptions are recorded through IG_Error and shown
' to the user unless the message is a cross-thread error.
#Region " Imports "
Imports BelreNo

#End Region

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region " Public Sub GetProfileChildRecords(ByVal Force As Boolean = True, ByVal aryList As List(Of Object) = Nothing) "

    ''' <summary>
    ''' Force True always reloads; False returns early when the profile and tab match the previous
    ''' completed call. aryList is read by position: 11 is the tab name, 3 the city, 4 the state, 5
    ''' the zip and 12 the profile type ID. When aryList is Nothing, all of these keep the empty or
    ''' zero defaults below.
    ''' </summary>
    Public Sub GetProfileChildRecords(Optional ByVal Force As Boolean = True, Optional ByVal aryList As List(Of Object) = Nothing)

        ' While mbol_Saving is set, the cursor is not switched to the wait cursor here, but it is
        ' still reset to the default at the end of the method.
        If Not mbol_Saving Then Cursor = Cursors.WaitCursor

        Dim TabControlName As String = ""
        Dim streetAddress As String = ""
        Dim cityName As String = ""
        Dim stateName As String = ""
        Dim zipCode As String = ""
        Dim profileTypeIdFromList As Integer = 0

        ' Item(12) is checked for Nothing so a missing profile type leaves 0. Any other value is
        ' converted late-bound to Integer, so a non-numeric entry throws and is handled by the
        ' Catch below.
        If Not aryList Is Nothing Then

            TabControlName = aryList.Item(11)
            streetAddress = aryList.Item(2)
            cityName = aryList.Item(3)
            stateName = aryList.Item(4)
            zipCode = aryList.Item(5)
            If aryList.Item(12) IsNot Nothing Then profileTypeIdFromList = aryList.Item(12)

        End If

        Try

            ' ReadValue pulls the current value from the binding source into the text box, so the
            ' ID parsed below matches the record the binding currently points at and not stale
            ' text.
            Me.txtProfileID.DataBindings("Text").ReadValue()

            ' This row is only used by the Web tab, which handles a Nothing result by clearing its
            ' fields.
            Dim currentProfileRecord As DataRow = GetCurrentlySelectedProfileRowSet()

            ' This is called before the numeric check, so it runs even when no profile ID is
            ' loaded.
            SetLinkLabelVisibility(True)


            ' An empty or non-numeric ID, as on a blank form, skips all loading. Only the Finally
            ' block and the final cursor reset run. A numeric value outside the Int32 range makes
            ' CInt throw, and the Catch handles it.
            If IsNumeric(Me.txtProfileID.Text) Then
                Dim mDom As New IG_Data("")

                Dim selectedProfileId As Int32 = CInt(Me.txtProfileID.Text)
                ' -2 stays when profile types are unsupported or nothing is selected. It is then
                ' saved into lastProfileTypeId, so later comparisons at the profile type check are
                ' made against -2.
                Dim selectedProfileTypeId As Int32 = -2 'Set a temp profiletype Id
                Dim mbol_ShowProfileTypes As Boolean

                ' Whether profile types are supported is decided once per form instance.
                ' _profileTypesSupportedIsSet latches the answer, so LoadProfileTypes or
                ' HideAllProfileTypeUserControls runs only on the first call that gets this far.
                If Not _profileTypesSupportedIsSet Then
                    mbol_ShowProfileTypes = ProfileTypeHelper.ShowProfileType(lblProfileType, ddProfileType)
                    If mbol_ShowProfileTypes = True Then
                        _profileTypesSupported = True

                        'Load the profile types
                        LoadProfileTypes()
                    Else
                        _profileTypesSupported = False

                        'Hide the profile type controls
                        HideAllProfileTypeUserControls()
                    End If
                    _profileTypesSupportedIsSet = True
                End If


                ' When the dropdown cannot be read from this thread, the type ID from aryList is
                ' used only if it is positive. For example, item 12 = 3 gives 3, while 0 or a
                ' missing item leaves -2.
                If _profileTypesSupported Then
                    'Get the selected profile type
                    If ddProfileType.InvokeRequired Then
                        If profileTypeIdFromList > 0 Then
                            selectedProfileTypeId = profileTypeIdFromList
                        End If
                    Else
                        If (ddProfileType.SelectedValue IsNot Nothing) Then
                            selectedProfileTypeId = CInt(ddProfileType.SelectedValue)
                        End If
                    End If
                End If

                'Get the name of the tab control
                Dim tabControlNameStr As String = ""
                ' Off the UI thread the tab name comes from aryList item 11. If no list was
                ' passed, that name is empty and matches none of the literal tab captions below.
                If TabControl1.InvokeRequired Then
                    tabControlNameStr = TabControlName
                Else
                    tabControlNameStr = TabControl1.SelectedTab.Text
                End If

                ' Early exit, for example a second call with Force False for profile 42 while
                ' "Contacts" is still selected. The last* fields are not touched, and the Finally
                ' block still runs. The cursor is reset here directly because the SetCursor call
                ' after the Try is skipped.
                If Not Force Then
                    If selectedProfileId = lastProfileChildRecordsProfileId AndAlso lastProfileChildTabName = tabControlNameStr Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                ' Profile type data reloads when forced, or when the type or the profile differs
                ' from the last call. For example, last type 3 and now type 5 on the same profile
                ' reloads, while the same type and the same profile skips. Or evaluates both
                ' comparisons, which only read fields.
                If _profileTypesSupported Then
                    If Not Force Then
                        If Not selectedProfileTypeId = lastProfileTypeId Or Not selectedProfileId = lastProfileChildRecordsProfileId Then
                            GetProfileTypeData()
                        End If
                    Else
                        GetProfileTypeData()
                    End If
                End If

                ' The membership level indicator is refreshed on every call that gets past the
                ' early exit, whatever tab is selected.
                UpdateMembershipLevelIndicator(selectedProfileId)

                'Get the name of the tab control
                If TabControl1.InvokeRequired Then
                    tabControlNameStr = TabControlName
                Else
                    tabControlNameStr = TabControl1.SelectedTab.Text
                End If

                ' Dispatch is on the visible tab caption, so renaming a tab page's text stops its
                ' data from loading here unless the matching Case string is changed too. Cases are
                ' tested in order and the first match wins.
                Select Case tabControlNameStr
                    Case "General"

                        ' Contact info and status are loaded before the prospect lock check, which
                        ' then decides whether chkProspect can be edited.
                        GetMainContactInfo(selectedProfileId)
                        GetProfileStatus()

                        'Start the code for the Pessimistic Record Locking for Prospect flag.
                        Dim iGSet As New IG_Settings
                        Dim intUserWithRights As Integer
                        ' A positive result is the user number that holds prospect rights on this
                        ' profile. Zero or less means nobody holds it.
                        intUserWithRights = iGSet.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(CInt(txtProfileID.Text))

                        ' There are three outcomes. If another user holds the lock, the checkbox
                        ' is disabled and no security check runs. If the current user holds it, or
                        ' nobody does, the checkbox is enabled and SetProspectCheckBoxSecurity may
                        ' then restrict it further.
                        If intUserWithRights > 0 Then 'This profile is currently being checked out by a person that has prospect protected rights in security
                            If Not intUserWithRights = WC_ApplicationManager.ApplicationInstance.WC_UserNum Then 'Not the person that has rights so disable the checkbox
                                chkProspect.Enabled = False
                            Else 'This is the person that has record locking so this is ok
                                chkProspect.Enabled = True
                                SetProspectCheckBoxSecurity()
                            End If
                        Else 'This profile is not currently being checked out by anyone currently
                            chkProspect.Enabled = True
                            SetProspectCheckBoxSecurity()
                        End If
                        'End the code for the Pessimistic Record Locking for Prospect flag.

                    Case "Details"
                        'Start the code for the Pessimistic Record Locking for Prospect flag.
                        Dim iGSet As New IG_Settings
                        Dim intUserWithRights As Integer
                        ' This is the same lock rule as on the General tab, applied to the
                        ' Assigned To dropdown, with SetDetailTabSecurity run only when the
                        ' current user may edit.
                        intUserWithRights = iGSet.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(CInt(txtProfileID.Text))

                        If intUserWithRights > 0 Then 'This profile is currently being checked out by a person that has prospect protected rights in security
                            If Not intUserWithRights = WC_ApplicationManager.ApplicationInstance.WC_UserNum Then 'Not the person that has rights so disable the checkbox
                                ddAssignedTo.Enabled = False
                            Else 'This is the person that has record locking so this is ok
                                ddAssignedTo.Enabled = True
                                SetDetailTabSecurity()
                            End If
                        Else 'This profile is not currently being checked out by anyone currently
                            ddAssignedTo.Enabled = True
                            SetDetailTabSecurity()
                        End If
                        'End the code for the Pessimistic Record Locking for Prospect flag.
                    Case "Property", "Owner", "Management Company", "Individual", "Supplier", "Affiliate", "General Organization"

                        ' Each of these captions hosts one control implementing
                        ' IProfileVerticalUserControl as the page's first child. The cast throws,
                        ' landing in the Catch, if the first child is anything else. Nothing
                        ' happens here off the UI thread or when profile types are unsupported.
                        If _profileTypesSupported Then
                            'Get the user control that is currently loaded..
                            If Not TabControl1.InvokeRequired Then
                                ' If the control already shows this profile, only its dependent
                                ' data is refreshed. Otherwise GetProfileTypeData reloads it.
                                ' Invoke from the UI thread runs the delegate synchronously before
                                ' continuing.
                                Dim control As IProfileVerticalUserControl = CType(TabControl1.SelectedTab.Controls(0), IProfileVerticalUserControl)

                                'This is a tab page that has one user control embedded on it.
                                If selectedProfileId = control.ProfileId Then

                                    'Make sure the controls are reloaded
                                    Dim safePopulate As MethodInvoker = AddressOf control.RefreshDependentData
                                    Invoke(safePopulate)
                                Else
                                    'If the ProfileID's don't match, we need to pull in data for the control
                                    Dim safePopulate As MethodInvoker = AddressOf GetProfileTypeData
                                    Invoke(safePopulate)
                                End If
                            End If
                        End If


                    Case "Related Profiles"
                        ' Reuse pattern: if the page already holds the child form, it gets the new
                        ' ID and reloads through GetData. Otherwise a new form is built and shown.
                        ' On creation, GetData is not called here; only ProfileID is set before
                        ' Show.
                        If tpRelatedProfiles.Controls.Count > 0 Then
                            Dim ctlRelatedProfiles As frmProfilesMainRelatedProfiles = CType(Me.tpRelatedProfiles.Controls(0), frmProfilesMainRelatedProfiles)
                            ctlRelatedProfiles.ProfileID = selectedProfileId
                            ctlRelatedProfiles.GetData()
                        Else
                            Dim ctlRelatedProfiles As New frmProfilesMainRelatedProfiles
                            ctlRelatedProfiles.ProfileID = selectedProfileId
                            ctlRelatedProfiles.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlRelatedProfiles.Dock = DockStyle.Fill
                            ' A Form must have TopLevel False before it is added to another
                            ' control's Controls collection. WinForms throws if a top-level form
                            ' is added.
                            ctlRelatedProfiles.TopLevel = False
                            ' The relation-changed handler is attached only when the form is
                            ' created, so reusing the page never subscribes it twice.
                            AddHandler ctlRelatedProfiles.ProfileRelationsChanged, AddressOf ProfileRelationsChanged
                            Me.tpRelatedProfiles.Controls.Add(ctlRelatedProfiles)
                            ctlRelatedProfiles.Parent = Me.tpRelatedProfiles
                            ctlRelatedProfiles.Show()
                        End If
                    Case "Contacts"
                        ' This follows the same create-once, reload-after pattern for the contacts
                        ' form.
                        If Me.tpContacts.Controls.Count > 0 Then
                            Dim ctlContact As frmProfilesMainContacts = CType(Me.tpContacts.Controls(0), frmProfilesMainContacts)
                            ctlContact.ProfileID = selectedProfileId
                            ctlContact.GetData()
                        Else
                            Dim ctlContact As New frmProfilesMainContacts
                            ctlContact.ProfileID = selectedProfileId
                            ctlContact.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlContact.Dock = DockStyle.Fill
                            ctlContact.TopLevel = False
                            Me.tpContacts.Controls.Add(ctlContact)
                            ctlContact.Parent = Me.tpContacts
                            ctlContact.Show()
                        End If
                    Case "Phone #'s"
                        ' This follows the same pattern for phone numbers, which reload through
                        ' GetData when the page already has its form.
                        If Me.tpPhoneNumbers.Controls.Count > 0 Then
                            Dim ctlPhoneNumber As frmProfilesMainPhoneNumbers = CType(Me.tpPhoneNumbers.Controls(0), frmProfilesMainPhoneNumbers)
                            ctlPhoneNumber.ProfileID = selectedProfileId
                            ctlPhoneNumber.GetData()

                        Else
                            Dim ctlPhoneNumber As New frmProfilesMainPhoneNumbers
                            ctlPhoneNumber.ProfileID = selectedProfileId
                            ctlPhoneNumber.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlPhoneNumber.Dock = DockStyle.Fill
                            ctlPhoneNumber.TopLevel = False
                            Me.tpPhoneNumbers.Controls.Add(ctlPhoneNumber)
                            ctlPhoneNumber.Parent = Me.tpPhoneNumbers
                            ctlPhoneNumber.Show()
                        End If
                    Case "Addresses"
                        ' The state comes from aryList off the UI thread and from the dropdown
                        ' text otherwise. City and zip always come from aryList, so they are empty
                        ' when the method is called without a list. County and country are read
                        ' from the text boxes on both paths.
                        Dim bstrState As String = ""
                        If Me.ddState.InvokeRequired Then
                            bstrState = stateName
                        Else
                            bstrState = Me.ddState.Text
                        End If

                        ' Address context (city, state, zip, county, country) is set before
                        ' GetData on reuse and before Show on creation, so the child has it when
                        ' loading.
                        If Me.tpAddresses.Controls.Count > 0 Then
                            Dim ctlAddresses As frmProfilesMainAddresses = CType(Me.tpAddresses.Controls(0), frmProfilesMainAddresses)
                            ctlAddresses.ProfileID = selectedProfileId
                            ctlAddresses.City = cityName
                            ctlAddresses.State = bstrState
                            ctlAddresses.Zip = zipCode
                            ctlAddresses.County = Me.txtCounty.Text
                            ctlAddresses.Country = Me.txtCountry.Text
                            ctlAddresses.GetData()
                        Else
                            Dim ctlAddresses As New frmProfilesMainAddresses
                            ctlAddresses.ProfileID = selectedProfileId
                            ctlAddresses.City = cityName
                            ctlAddresses.State = bstrState
                            ctlAddresses.Zip = zipCode
                            ctlAddresses.County = Me.txtCounty.Text
                            ctlAddresses.Country = Me.txtCountry.Text
                            ctlAddresses.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlAddresses.Dock = DockStyle.Fill
                            ctlAddresses.TopLevel = False
                            Me.tpAddresses.Controls.Add(ctlAddresses)
                            ctlAddresses.Parent = Me.tpAddresses
                            ctlAddresses.Show()
                        End If
                    Case "Affiliations"
                        ' The list of available affiliation codes is loaded before the profile's
                        ' own codes.
                        GetAffiliationCodeList()
                        GetProfileAffCodes()

                    Case "Custom Info"

                        ' Custom info follows the create-once, reload-after pattern keyed on the
                        ' page's first control.
                        If Me.tpCustomInfo.Controls.Count > 0 Then
                            Dim ctlCustomInfo As frmProfilesMainCustomInfo = CType(Me.tpCustomInfo.Controls(0), frmProfilesMainCustomInfo)
                            ctlCustomInfo.ProfileID = selectedProfileId
                            ctlCustomInfo.GetData()
                        Else
                            Dim ctlCustomInfo As New frmProfilesMainCustomInfo
                            ctlCustomInfo.ProfileID = selectedProfileId
                            ctlCustomInfo.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlCustomInfo.Dock = DockStyle.Fill
                            ctlCustomInfo.TopLevel = False
                            Me.tpCustomInfo.Controls.Add(ctlCustomInfo)
                            ctlCustomInfo.Parent = Me.tpCustomInfo
                            ctlCustomInfo.Show()
                        End If

                    Case "Notes"
                        GetProfileNotesDatasetRecordForCurrentProfile()


                    Case "Events"
                        ' Events, Referrals, Tasks and Member Activity below all use the same
                        ' pattern: reuse the page's first form and call GetData, or create a
                        ' borderless, docked, non-top-level form with the ID set and show it.
                        If Me.tpEvents.Controls.Count > 0 Then
                            Dim ctlEvents As frmProfilesMainEvents = CType(Me.tpEvents.Controls(0), frmProfilesMainEvents)
                            ctlEvents.ProfileID = selectedProfileId
                            ctlEvents.GetData()

                        Else
                            Dim ctlEvents As New frmProfilesMainEvents
                            ctlEvents.ProfileID = selectedProfileId
                            ctlEvents.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlEvents.Dock = DockStyle.Fill
                            ctlEvents.TopLevel = False
                            Me.tpEvents.Controls.Add(ctlEvents)
                            ctlEvents.Parent = Me.tpEvents
                            ctlEvents.Show()
                        End If
                    Case "Referrals"
                        If Me.tpReferrals.Controls.Count > 0 Then
                            Dim ctlReferrals As frmProfilesMainReferrals = CType(Me.tpReferrals.Controls(0), frmProfilesMainReferrals)
                            ctlReferrals.ProfileID = selectedProfileId
                            ctlReferrals.GetData()
                        Else
                            Dim ctlReferrals As New frmProfilesMainReferrals
                            ctlReferrals.ProfileID = selectedProfileId
                            ctlReferrals.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlReferrals.Dock = DockStyle.Fill
                            ctlReferrals.TopLevel = False
                            Me.tpReferrals.Controls.Add(ctlReferrals)
                            ctlReferrals.Parent = Me.tpReferrals
                            ctlReferrals.Show()
                        End If
                    Case "Tasks"
                        If Me.tpTasks.Controls.Count > 0 Then
                            Dim ctlTasks As frmProfilesMainTasks = CType(Me.tpTasks.Controls(0), frmProfilesMainTasks)
                            ctlTasks.ProfileID = selectedProfileId
                            ctlTasks.GetData()
                        Else
                            Dim ctlTasks As New frmProfilesMainTasks
                            ctlTasks.ProfileID = selectedProfileId
                            ctlTasks.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlTasks.Dock = DockStyle.Fill
                            ctlTasks.TopLevel = False
                            Me.tpTasks.Controls.Add(ctlTasks)
                            ctlTasks.Parent = Me.tpTasks
                            ctlTasks.Show()
                        End If
                    Case "Member Activity"
                        If Me.tpMemberActivity.Controls.Count > 0 Then
                            Dim ctlMemberActivity As frmProfilesMainMemberActivity = CType(Me.tpMemberActivity.Controls(0), frmProfilesMainMemberActivity)
                            ctlMemberActivity.ProfileID = selectedProfileId
                            ctlMemberActivity.GetData()
                        Else
                            Dim ctlMemberActivity As New frmProfilesMainMemberActivity
                            ctlMemberActivity.ProfileID = selectedProfileId
                            ctlMemberActivity.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlMemberActivity.Dock = DockStyle.Fill
                            ctlMemberActivity.TopLevel = False
                            Me.tpMemberActivity.Controls.Add(ctlMemberActivity)
                            ctlMemberActivity.Parent = Me.tpMemberActivity
                            ctlMemberActivity.Show()
                        End If
                    Case "Member"

                        ' Member sources are loaded from the database only while the dropdown is
                        ' empty, so this runs once per form. The list is a blank first entry
                        ' followed by the values sorted ascending. It uses its own connection
                        ' rather than SqlConnection1, which is the only connection the Finally
                        ' block closes.
                        If Me.ddMemberSource.Items.Count = 0 Then
                            Me.ddMemberSource.Items.Clear()
                            Me.ddMemberSource.Items.Add("")

                            Dim cn As New SqlClient.SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.CommandText = "Select MemberSource from MemberSource Order By MemberSource ASC"
                            cmd.Connection = cn
                            cn.Open()
                            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                            While dr.Read
                                Me.ddMemberSource.Items.Add(dr.Item("MemberSource").ToString)
                            End While
                            dr.Close()
                            cn.Close()

                        End If

                        ' Membership levels are loaded before the enable and disable logic that
                        ' follows.
                        GetMembershipLevels()


                        ' For a non-member, every member field and the save button are disabled.
                        ' For a member, they are enabled. The membership level combo is changed
                        ' only when it is currently disabled, and then it takes the value of
                        ' _hasMembershipLevelManagement.
                        If Not CheckIfProfileIsAMember Then

                            If Me.cmdSaveMemberInfo.Enabled = True Then Me.cmdSaveMemberInfo.Enabled = False
                            If Me.dteMemberSince.Enabled = True Then Me.dteMemberSince.Enabled = False
                            If Me.ddMemberSource.Enabled = True Then Me.ddMemberSource.Enabled = False
                            If Me.txtMemberNotes.Enabled = True Then Me.txtMemberNotes.Enabled = False
                            If Me.chkMemberInactive.Enabled = True Then Me.chkMemberInactive.Enabled = False
                            If Me.cbMembershipLevel.Enabled = True Then Me.cbMembershipLevel.Enabled = False
                            Cursor = Cursors.Default

                        Else

                            If Me.cmdSaveMemberInfo.Enabled = False Then Me.cmdSaveMemberInfo.Enabled = True
                            If Me.dteMemberSince.Enabled = False Then Me.dteMemberSince.Enabled = True
                            If Me.ddMemberSource.Enabled = False Then Me.ddMemberSource.Enabled = True
                            If Me.txtMemberNotes.Enabled = False Then Me.txtMemberNotes.Enabled = True
                            If Me.chkMemberInactive.Enabled = False Then Me.chkMemberInactive.Enabled = True
                            If Me.cbMembershipLevel.Enabled = False Then Me.cbMembershipLevel.Enabled = _hasMembershipLevelManagement
                        End If

                        ' Member info and the member dataset load after the controls are enabled
                        ' or disabled. SetMemberTabSecurity runs last, so whatever it sets
                        ' overrides the enabling above.
                        GetMemberInfo()
                        GetMemberDatasetRecordForCurrentProfile()

                        SetMemberTabSecurity()

                    Case "Billing"

                        ' Billing follows the create-once, reload-after pattern.
                        If Me.tpBilling.Controls.Count > 0 Then

                            Dim ctlBilling As frmProfilesMainBilling = CType(Me.tpBilling.Controls(0), frmProfilesMainBilling)
                            ctlBilling.ProfileID = selectedProfileId
                            ctlBilling.GetData()
                        Else

                            Dim ctlBilling As New frmProfilesMainBilling
                            ctlBilling.ProfileID = selectedProfileId
                            ctlBilling.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlBilling.Dock = DockStyle.Fill
                            ctlBilling.TopLevel = False
                            Me.tpBilling.Controls.Add(ctlBilling)
                            ctlBilling.Parent = Me.tpBilling
                            ctlBilling.Show()
                        End If

                    Case "Listings"

                        ' Listings follows the create-once, reload-after pattern.
                        If Me.tpListings.Controls.Count > 0 Then
                            Dim ctlListings As frmProfilesMainListings = CType(Me.tpListings.Controls(0), frmProfilesMainListings)
                            ctlListings.ProfileID = selectedProfileId
                            ctlListings.GetData()

                        Else

                            Dim ctlListings As New frmProfilesMainListings
                            ctlListings.ProfileID = selectedProfileId
                            ctlListings.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlListings.Dock = DockStyle.Fill
                            ctlListings.TopLevel = False
                            Me.tpListings.Controls.Add(ctlListings)
                            ctlListings.Parent = Me.tpListings
                            ctlListings.Show()

                        End If
                    Case "Committees"

                        ' The dataset is cleared first so the rows of the previous profile do not
                        ' stay next to the new ones after Fill.
                        Me.DsProfileCommittees1.Clear()
                        ' The query is built with the integer profile ID as text. Rows come
                        ' ordered by CommitteeMember.Active descending, so higher Active values
                        ' come first. The left join keeps memberships whose OrgProfileID has no
                        ' matching profile, with OrgASF empty.
                        Me.daCommittees.SelectCommand.CommandText = " Select CommitteeMember.*, Committee.*, Profile.asf as OrgASF from CommitteeMember " & _
                                                                    "inner join Committee on CommitteeMember.CommitteeID = Committee.CommitteeID " & _
                                                                    "Left Outer Join Profile On CommitteeMember.OrgProfileID = Profile.ProfileID " & _
                                                                    "WHERE CommitteeMember.ProfileID = " & CStr(selectedProfileId) & " Order By CommitteeMember.Active DESC"

                        Me.daCommittees.Fill(Me.DsProfileCommittees1)
                        ' The grid moves to the first row only when the fill returned at least one
                        ' row, because setting a row index on an empty grid is not possible.
                        If Me.DsProfileCommittees1.Tables(0).Rows.Count > 0 Then
                            dgCommittees.CurrentRowIndex = 0
                        End If
                    ' doGetData is True only when the form is created here. In that case it is
                    ' shown rather than asked for GetData, while a reused form is asked for
                    ' GetData.
                    Case "Web"
                        Dim control As frmProfilesMainWeb

                        Dim doGetData As Boolean = False
                        ' The username and password change handlers are attached only when the
                        ' form is created, so they are never doubled on revisits.
                        If Me.tpWeb.Controls.Count > 0 Then
                            'Reload the data
                            control = CType(Me.tpWeb.Controls(0), frmProfilesMainWeb)
                            control.ProfileID = selectedProfileId
                        Else
                            'Load the control
                            control = New frmProfilesMainWeb

                            control.ProfileID = selectedProfileId
                            control.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            control.Dock = DockStyle.Fill
                            control.TopLevel = False
                            Me.tpWeb.Controls.Add(control)
                            control.Parent = Me.tpWeb
                            AddHandler control.UsernameChanged, AddressOf frmProfilesMainWeb_UsernameChanged
                            AddHandler control.PasswordChanged, AddressOf frmProfilesMainWeb_PasswordChanged
                            doGetData = True
                        End If

                        ' The flags and credentials come from the currently selected profile row.
                        ' DBNull becomes False or an empty string, and a missing row clears all
                        ' four values.
                        If currentProfileRecord IsNot Nothing Then
                            control.OrgInd = CBool(If(IsDBNull(currentProfileRecord.Item("OrgInd")), False, currentProfileRecord.Item("OrgInd")))
                            control.Email = CStr(If(IsDBNull(currentProfileRecord.Item("Email")), "", currentProfileRecord.Item("Email")))
                            control.Username = CStr(If(IsDBNull(currentProfileRecord.Item("Username")), "", currentProfileRecord.Item("Username")))
                            control.Password = CStr(If(IsDBNull(currentProfileRecord.Item("Password")), "", currentProfileRecord.Item("Password")))
                        Else
                            control.OrgInd = False
                            control.Email = ""
                            control.Username = ""
                            control.Password = ""
                        End If

                        If doGetData Then
                            control.Show()
                        Else
                            control.GetData()
                        End If

                        ' The social networks page is loaded on every visit to this tab. Its URL
                        ' is WebRoot + "/updatesocialnetworks?mp=blank&profileid=" + the encrypted
                        ' trimmed profile ID + "&username=" + the encrypted current username.
                        control.wbSocialNetworks.Navigate(WC_ApplicationManager.ApplicationInstance.WebRoot & "/" & "updatesocialnetworks?mp=blank&profileid=" & WC_EncryptionManager.EnCryptString(Me.txtProfileID.Text.Trim) & "&username=" & WC_EncryptionManager.EnCryptString(WC_ApplicationManager.ApplicationInstance.WC_Username))

                    Case "Transactions"
                        If Me.tpTransactions.Controls.Count > 0 Then

                            Dim ctlTransaction As frmProfilesMainTransactions = CType(Me.tpTransactions.Controls(0), frmProfilesMainTransactions)
                            ctlTransaction.ProfileID = selectedProfileId
                            ctlTransaction.GetData()
                        Else

                            Dim ctlTransactions As New frmProfilesMainTransactions
                            ctlTransactions.ProfileID = selectedProfileId
                            ' The read-only transaction menu setting is passed only when the form
                            ' is created. A reused form keeps the value it got then.
                            ctlTransactions.TransactionMenuIsReadOnly = mbol_TransactionMenuIsReadOnly
                            ctlTransactions.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlTransactions.Dock = DockStyle.Fill
                            ctlTransactions.TopLevel = False
                            Me.tpTransactions.Controls.Add(ctlTransactions)
                            ctlTransactions.Parent = Me.tpTransactions
                            ctlTransactions.Show()
                        End If

                    Case "Entity"

                        ' Entity follows the create-once, reload-after pattern.
                        If Me.tpEntity.Controls.Count > 0 Then
                            Dim ctlEntities As frmProfilesMainEntity = CType(Me.tpEntity.Controls(0), frmProfilesMainEntity)
                            ctlEntities.ProfileID = selectedProfileId
                            ctlEntities.GetData()
                        Else

                            Dim ctlEntities As New frmProfilesMainEntity
                            ctlEntities.ProfileID = selectedProfileId
                            ctlEntities.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlEntities.Dock = DockStyle.Fill
                            ctlEntities.TopLevel = False
                            Me.tpEntity.Controls.Add(ctlEntities)
                            ctlEntities.Parent = Me.tpEntity
                            ctlEntities.Show()
                        End If

                    ' Both captions share the same tab page and child form.
                    Case "CapWiz", "CQ Roll Call"
                        If Me.tpCapWiz.Controls.Count > 0 Then
                            Dim ctlCapWiz As frmProfilesMainCapWiz = CType(Me.tpCapWiz.Controls(0), frmProfilesMainCapWiz)
                            ctlCapWiz.ProfileID = selectedProfileId
                            ctlCapWiz.GetData()

                        Else
                            Dim ctlCapWiz As New frmProfilesMainCapWiz
                            ctlCapWiz.ProfileID = selectedProfileId
                            ctlCapWiz.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlCapWiz.Dock = DockStyle.Fill
                            ctlCapWiz.TopLevel = False
                            Me.tpCapWiz.Controls.Add(ctlCapWiz)
                            ctlCapWiz.Parent = Me.tpCapWiz
                            ctlCapWiz.Show()
                        End If
                    Case "Emails"

                        ' This page hosts a user control rather than a Form, so there is no border
                        ' or TopLevel setup. A reused control reloads through LoadEmailDataGrid.
                        If Me.tpEmails.Controls.Count > 0 Then
                            Dim ctlEmailManagement As ucEmailManagement = CType(Me.tpEmails.Controls(0), ucEmailManagement)
                            ctlEmailManagement.ProfileId = selectedProfileId
                            ctlEmailManagement.LoadEmailDataGrid()
                        Else
                            Dim ctlEmailManagement As New ucEmailManagement
                            ctlEmailManagement.ProfileId = selectedProfileId
                            ' The new control receives this form instance through MainProfileForm.
                            ctlEmailManagement.MainProfileForm = Me 'Passes the actual instance and can be used where necessary
                            ctlEmailManagement.Dock = DockStyle.Fill
                            ctlEmailManagement.Parent = Me.tpEmails
                            ctlEmailManagement.Show()
                        End If

                    Case "Certifications"

                        ' Nothing is loaded on this tab unless the IsCertificationModuleEnabled
                        ' version flag is on.
                        If (WC_WindowsFormApplication.GetVersionHelperFlag("IsCertificationModuleEnabled")) Then

                            Dim ctlCerts As frmProfilesMainCertificationActivity

                            If Me.tpCertifications.Controls.Count > 0 Then
                                ctlCerts = CType(Me.tpCertifications.Controls(0), frmProfilesMainCertificationActivity)
                            Else
                                ctlCerts = New frmProfilesMainCertificationActivity()
                                ctlCerts.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                                ctlCerts.Dock = DockStyle.Fill
                                ctlCerts.TopLevel = False
                                Me.tpCertifications.Controls.Add(ctlCerts)
                                ctlCerts.Parent = Me.tpCertifications
                                ctlCerts.Show()

                            End If

                            ' ProfileId is set on both paths after creation and Show, and no
                            ' reload method is called here.
                            ctlCerts.ProfileId = selectedProfileId

                        End If


                    ' The custom tab's caption comes from a variable. Because cases are tried in
                    ' order, it matches only if no literal caption above equals it.
                    Case mstr_CustomTab1Name
                        RefreshCustomURLTab()

                    Case "BELBETO"
                        GetHbaData(selectedProfileId)


                    Case "Civic Data"

                        ' On reuse, the civic form reloads through GetCivicData rather than
                        ' GetData.
                        If Me.tpCivicData.Controls.Count > 0 Then

                            Dim ctlCivicData As frmProfilesMainCivicData = CType(Me.tpCivicData.Controls(0), frmProfilesMainCivicData)
                            ctlCivicData.ProfileID = selectedProfileId

                            'Update the civic data
                            ctlCivicData.GetCivicData()
                        Else

                            Dim ctlCivicData As New frmProfilesMainCivicData
                            ctlCivicData.ProfileID = selectedProfileId

                            ctlCivicData.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlCivicData.Dock = DockStyle.Fill
                            ctlCivicData.TopLevel = False
                            Me.tpCivicData.Controls.Add(ctlCivicData)
                            ctlCivicData.Parent = Me.tpCivicData
                            ctlCivicData.Show()
                        End If


                    Case "Profile Benefits"

                        ' Profile benefits are loaded explicitly on both paths. For a new control,
                        ' LoadProfileBenefits runs after it is docked, parented and shown.
                        If Me.tpProfileBenefits.Controls.Count > 0 Then
                            Dim ctlProfileBenefits As frmProfilesMainProfileBenefits = CType(Me.tpProfileBenefits.Controls(0), frmProfilesMainProfileBenefits)
                            ctlProfileBenefits.ProfileId = selectedProfileId
                            ctlProfileBenefits.LoadProfileBenefits()

                        Else
                            Dim ctlProfileBenefits As New frmProfilesMainProfileBenefits
                            ctlProfileBenefits.ProfileId = selectedProfileId
                            Me.tpProfileBenefits.Controls.Add(ctlProfileBenefits)
                            ctlProfileBenefits.Dock = DockStyle.Fill
                            ctlProfileBenefits.Parent = Me.tpProfileBenefits
                            ctlProfileBenefits.Show()
                            ctlProfileBenefits.LoadProfileBenefits()

                        End If
                    Case "Voter Voice"
                        ' A reused Voter Voice form reloads through GetVoterVoiceData. A new one
                        ' is only given the ID and shown.
                        If Me.tpVoterVoice.Controls.Count > 0 Then
                            Dim ctlVoterVoice As frmProfilesMainVoterVoice = CType(Me.tpVoterVoice.Controls(0), frmProfilesMainVoterVoice)
                            ctlVoterVoice.ProfileId = selectedProfileId
                            ctlVoterVoice.GetVoterVoiceData()

                        Else
                            Dim ctlVoterVoice As New frmProfilesMainVoterVoice
                            ctlVoterVoice.ProfileId = selectedProfileId
                            ctlVoterVoice.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                            ctlVoterVoice.Dock = DockStyle.Fill
                            ctlVoterVoice.TopLevel = False
                            Me.tpVoterVoice.Controls.Add(ctlVoterVoice)
                            ctlVoterVoice.Parent = Me.tpVoterVoice
                            ctlVoterVoice.Show()

                        End If

                End Select

                ' The last* values are stored only when the method gets here without an exception.
                ' After a failure the previous values stay, so the next non-forced call does not
                ' skip the reload.
                lastProfileChildRecordsProfileId = selectedProfileId
                lastProfileChildTabName = tabControlNameStr
                lastProfileTypeId = selectedProfileTypeId

                mDom.Dispose()
            End If


        Catch ex As Exception

            ' The error record collects the time, user, database name, stack trace, message, inner
            ' exception text when present, and the form name before RecordError is called.
            Dim error_to_report As New IG_Error
            error_to_report.ErrorDate = DateTime.Now.ToString
            error_to_report.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            error_to_report.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            error_to_report.StackTrace = ex.StackTrace
            error_to_report.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                error_to_report.InnerException = ex.InnerException.ToString
            End If

            error_to_report.FormName = Me.Name
            error_to_report.RecordError()

            ' Every error is recorded, but errors whose message contains the cross-thread text are
            ' not shown to the user. Any other error shows the full base exception text.
            If (Not ex.Message.Contains("Cross-thread operation not valid")) Then 'This is a known and expected exception that will interfere with the user if shown.
                Windows.Forms.MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Finally

            ' The Finally block runs on success, on an exception and on the early exit, closing
            ' SqlConnection1 whenever it was left open.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()

        End Try

        ' The cursor is reset after the Try whenever the method did not return early, including
        ' after a handled exception.
        SetCursor(Cursors.Default)

    End Sub

#End Region


End Class
