' Finishes the secondary parts of a profile save and then refreshes the profile form.
' UpdateProfileDoWork reads a positional argument list and acts only when mbol_SaveSucceeded is
' already set. It runs profile-type cleanup, type and vertical saves, status cascading,
' membership-level changes, user-auth updates and listing geocoding, timing each step in
' lstPerfMon when mbol_PerfMon is on. It hands the same list back through e.Result, so
' UpdateProfileCompleted can read the current profile ID, call ReloadDataset and reset the button,
' link and checkbox states. The remaining handlers keep the organization/individual and work/home
' controls in step with their bound text boxes, and two loaders fill the affiliation-code trees
' from SQL queries.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports TeltaTia.UserAuth
Imports SyvaLio

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm

#Region " _MultithreadingPart1_ "

    ''' <summary>
    ''' Positions in e.Argument are fixed, and the caller must fill them in this order. Index 1 is
    ''' also read back by UpdateProfileCompleted from e.Result, and index 12 is not read here. Any
    ''' exception inside the main Try only clears mbol_SaveSucceeded. The performance list is still
    ''' recorded and the arguments are still returned.
    ''' </summary>
    Private Sub UpdateProfileDoWork(sender As Object, e As DoWorkEventArgs)
        Dim args As List(Of Object) = CType(e.Argument, List(Of Object))
        Dim lstUsersToUpdate As List(Of dsProfiles.ProfileRow) = CType(args(0), List(Of dsProfiles.ProfileRow))
        Dim intCurrentProfileID As Integer = CType(args(1), Integer)
        Dim strReportType As String = CType(args(2), String)
        Dim strState As String = CType(args(3), String)
        Dim strCountry As String = CType(args(4), String)
        Dim strCity As String = CType(args(5), String)
        Dim lstMergeProfileIds As List(Of Integer) = CType(args(6), List(Of Integer))
        Dim diProfileIdProfileTypeId As Dictionary(Of Integer, Integer) = CType(args(7), Dictionary(Of Integer, Integer))
        Dim lstPerfMon As List(Of WelviNo.WC_Session_Activity) = CType(args(8), List(Of WelviNo.WC_Session_Activity))
        Dim lstProfilesIdsWithMembershipLevelChange As List(Of Integer) = CType(args(9), List(Of Integer))
        Dim diProfileIdToChangeFromMembershipLevelId As Dictionary(Of Integer, Integer) = CType(args(10), Dictionary(Of Integer, Integer))
        Dim strReportName As String = CType(args(11), String)
        Dim lstSelectedOwners = CType(args(13), List(Of Integer))

        Dim webApiClient As New WebAPIClient

        ' All of the follow-up work is skipped when the primary save has not already succeeded. In
        ' that case only performance recording and the e.Result hand-off run.
        If mbol_SaveSucceeded Then
            Try
                Dim pdm As New WC_DirectoryManager
                ' Directory page caches are cleared for the profiles in lstMergeProfileIds before
                ' any type data is removed.
                pdm.ClearDirectoryPagesCacheForProfileListFireAndForget(lstMergeProfileIds)

                If Me._profileTypesSupported Then
                    ' diProfileIdProfileTypeId maps a profile ID to a profile type ID whose
                    ' type-specific record must be deleted. Type IDs without a Case branch are
                    ' passed over.
                    If diProfileIdProfileTypeId.Any() Then
                        If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "CleanUpProfileTypes"})

                        ' Each branch looks up the single type record for the profile and deletes
                        ' it by its own ID. A profile with no such record is left alone, so
                        ' repeated cleanups do not fail.
                        For Each KeyValue As KeyValuePair(Of Integer, Integer) In diProfileIdProfileTypeId
                            Select Case KeyValue.Value
                                Case 2
                                    Dim owner = webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.GetByProfileId(KeyValue.Key)
                                    If owner IsNot Nothing Then
                                        webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Owners.Delete(owner.Id)
                                    End If
                                Case 3
                                    Dim managementCompany = webApiClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.GetByProfileId(KeyValue.Key)
                                    If managementCompany IsNot Nothing Then
                                        webApiClient.ProfileTypes.VertAptAssoc_ProfileType_ManagementCompanies.Delete(managementCompany.Id)
                                    End If
                                Case 4
                                    Dim property1 = webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.GetByProfileId(KeyValue.Key)
                                    If property1 IsNot Nothing Then
                                        webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Properties.Delete(property1.Id)
                                    End If
                                Case 7
                                    Dim individual = webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.GetByProfileID(KeyValue.Key)
                                    If individual IsNot Nothing Then
                                        webApiClient.ProfileTypes.VertAptAssoc_ProfileType_Individuals.Delete(individual.ID)
                                    End If
                            End Select
                        Next

                        ' Every timed step closes its entry by taking the last item in lstPerfMon.
                        ' This pairing holds only while no other entry is added between a step's
                        ' Add and this lookup.
                        If mbol_PerfMon Then
                            Dim performanceActivity5 = lstPerfMon.Last()
                            If performanceActivity5 IsNot Nothing Then
                                performanceActivity5.ActivityEndDate = Date.Now
                            End If
                        End If
                    End If
                End If

                If Me._profileTypesSupported Then
                    If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveProfileTypes"})
                    ' SaveProfileTypes runs after the cleanup above, so records removed for
                    ' changed types are gone before the current types are written.
                    SaveProfileTypes()

                    If mbol_PerfMon Then
                        Dim performanceActivity10 = lstPerfMon.Last()
                        If performanceActivity10 IsNot Nothing Then
                            performanceActivity10.ActivityEndDate = Date.Now
                        End If
                    End If
                End If

                If WC_AssociationInfoManager.IsHba Then
                    If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveHBA"})
                    ' The HBA tab's first child control is cast to IProfileVerticalUserControl.
                    ' The cast throws, and so fails the whole save, if that control does not
                    ' implement the interface.
                    DirectCast(Me.tpHBA.Controls(0), IProfileVerticalUserControl).Save()

                    If mbol_PerfMon Then
                        Dim performanceActivity15 = lstPerfMon.Last()
                        If performanceActivity15 IsNot Nothing Then
                            performanceActivity15.ActivityEndDate = Date.Now
                        End If
                    End If
                End If

                If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "CascadeProfileStatus"})
                Dim cs As New WC_ConfigSettingManager
                Dim setting As New WC_ConfigSetting
                ' The cascade setting is read once, before the row loop, and is not reread for
                ' each profile.
                setting = cs.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.Profile, "", "", WC_ConfigSetting.WebClientSettings.ProfileCascadeStatus)
                ' Status cascades only from organization rows (OrgInd true), and only when the
                ' setting is on. Example: an organization with ProfileID 10, CustStatus "Active"
                ' and related IDs {11, 12} leads to UpdateProfileStatus({11, 12}, "Active"). An
                ' empty status or an empty related list sends nothing.
                For Each objdr In DsProfiles1.Tables("Profile").Rows
                    Dim objReturn As New List(Of Integer)
                    Dim strAction As String = ""
                    Dim pm As WC_ProfileManager
                    Dim intProfileID As Integer
                    If objdr.Item("OrgInd") Then
                        intProfileID = objdr.Item("ProfileID")
                        strAction = objdr.Item("CustStatus").ToString
                        If setting.SettingValue = True Then
                            pm = New WC_ProfileManager
                            objReturn = pm.GetPrimaryRelatedProfileIDs(intProfileID)

                            If objReturn.Count > 0 And strAction <> "" Then
                                pm.UpdateProfileStatus(objReturn, strAction)
                            End If
                        End If
                    End If
                Next

                If mbol_PerfMon Then
                    Dim performanceActivity19 = lstPerfMon.Last()
                    If performanceActivity19 IsNot Nothing Then
                        performanceActivity19.ActivityEndDate = Date.Now
                    End If
                End If

                ' Both the Add here and the closing lookup below are gated on the same two flags,
                ' so the entry and its end time stay paired.
                If mbol_PerfMon AndAlso Me._hasMembershipLevelManagement Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveMembershipLevel"})

                ' Membership handling, including the password clearing, runs only for users with
                ' full access to the Member Tab security element.
                If GetAccessTypeForSecurityElement("    Member Tab") = BelreNo.WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
                    For Each drRow As DataRow In Me.DsProfiles1.Tables("Profile").Rows
                        Dim intProfileID As Integer = CType(drRow("ProfileID"), Integer)
                        Dim strProfileReportName As String = CType(drRow("ReportName"), String)
                        Dim objMember As Object = drRow("Member")
                        Dim blnWasMember As Boolean = False

                        Dim passwordManager = New WC_PasswordManager()
                        ' The stored profile password is cleared for every row in the Profile
                        ' table, whether or not its membership changed.
                        passwordManager.ClearProfilePassword(intProfileID)

                        ' Check for member status changes and Or Membership Level Changes.
                        If Not IsDBNull(objMember) Then
                            blnWasMember = CType(objMember, Boolean)
                        End If

                        If Me._hasMembershipLevelManagement Then
                            ' Membership level changes.
                            If blnWasMember AndAlso lstProfilesIdsWithMembershipLevelChange.Contains(intProfileID) Then
                                Dim intFromMembershipLevelId = 0
                                Dim intToMembershipLevelId = 0
                                ' The from-level comes from the caller's dictionary and the
                                ' to-level from the row's Current version. Either one stays 0 when
                                ' it is absent or DBNull.
                                If diProfileIdToChangeFromMembershipLevelId.ContainsKey(intProfileID) Then intFromMembershipLevelId = diProfileIdToChangeFromMembershipLevelId.Item(intProfileID)
                                Dim objNewMembershipLevel As Object = drRow("MembershipLevelId", DataRowVersion.Current)
                                If Not IsDBNull(objNewMembershipLevel) Then intToMembershipLevelId = CType(objNewMembershipLevel, Integer)
                                Dim availableMembershipLevels = New List(Of WC_MembershipLevel)
                                If _membershipLevels IsNot Nothing Then
                                    availableMembershipLevels = _membershipLevels
                                End If
                                ' The level objects shown in the dialog come from the cached
                                ' _membershipLevels list. Either one is Nothing when the list is
                                ' missing or has no matching ID.
                                Dim membershipLevelFrom = availableMembershipLevels.FirstOrDefault(Function(ml) ml.MembershipLevelId = intFromMembershipLevelId)
                                Dim membershipLevelTo = availableMembershipLevels.FirstOrDefault(Function(ml) ml.MembershipLevelId = intToMembershipLevelId)
                                ' When the row's level did not change, the service's auto-assigned
                                ' level is used instead. Example: from 3 and to 3, with
                                ' auto-assigned level 5, gives a change from 3 to 5. If nothing is
                                ' auto-assigned, both stay 3 and no dialog opens.
                                If intFromMembershipLevelId = intToMembershipLevelId Then
                                    membershipLevelTo = webApiClient.Profiles.GetProfileAutoAssignedMembershipLevel(intProfileID)
                                    intToMembershipLevelId = If(membershipLevelTo IsNot Nothing, membershipLevelTo.MembershipLevelId, intToMembershipLevelId)
                                End If

                                If intFromMembershipLevelId <> intToMembershipLevelId Then
                                    Dim dialog As New frmMembershipLevelChange(intProfileID, strProfileReportName, membershipLevelFrom, membershipLevelTo)

                                    dialog.StartPosition = FormStartPosition.CenterParent
                                    ' The change is sent only when the user answers Yes.
                                    If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                                        Me.Cursor = Cursors.WaitCursor

                                        Try
                                            webApiClient.Profiles.ChangeProfileMembershipLevel(intProfileID, intFromMembershipLevelId, intToMembershipLevelId)
                                        Catch ex As Exception
                                            ' A failed level change is reported to the user and
                                            ' does not fail the save, so the loop moves on to the
                                            ' next row.
                                            MessageBox.Show(ex.Message, "Exception", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Finally
                                            Me.Cursor = Cursors.Default
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If

                If mbol_PerfMon AndAlso Me._hasMembershipLevelManagement Then
                    Dim performanceActivity22 = lstPerfMon.Last()
                    If performanceActivity22 IsNot Nothing Then
                        performanceActivity22.ActivityEndDate = Date.Now
                    End If
                End If

                ' When SEODirectory is on, this step records a start and end time and does no
                ' other work.
                If WC_ApplicationManager.ApplicationInstance.SEODirectory Then
                    If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "UpdateListingPageCache"})
                    If mbol_PerfMon Then
                        Dim performanceActivity = lstPerfMon.Last()
                        If performanceActivity IsNot Nothing Then
                            performanceActivity.ActivityEndDate = Date.Now
                        End If
                    End If
                End If

                If mbol_PerfMon Then lstPerfMon.Add(New WelviNo.WC_Session_Activity With {.ActivityDate = Date.Now, .ActivityName = "SaveGeoInfo"})

                ' lstUsersToUpdate holds ProfileRow entries chosen by the caller. An inactive row
                ' has its authorized user removed for the current tenant, identified by
                ' InitialCatalog, and its username.
                For Each user In lstUsersToUpdate

                    Dim address As String = ""
                    Dim latlong As String = ""

                    Try

                        If user.Inactive Then
                            webApiClient.UserAuthClient.DeleteAuthorizedUserFromTenantAndUsername(WC_ApplicationManager.ApplicationInstance.InitialCatalog, user.UserName)
                        Else

                            ' Only rows with a non-blank username whose profile is among the
                            ' selected owners are upserted, with user type 2 and tenant user
                            ' number 0.
                            If Not String.IsNullOrWhiteSpace(user.UserName) AndAlso lstSelectedOwners.Contains(user.ProfileId) Then

                                Dim userAuthUpsert As New WC_UserAuthUpsert()
                                userAuthUpsert.CustomerId = WC_ApplicationManager.ApplicationInstance.CustomerID
                                userAuthUpsert.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                userAuthUpsert.TenantProfileId = user.ProfileId
                                userAuthUpsert.TenantUserNum = 0
                                userAuthUpsert.Email = user.Email
                                userAuthUpsert.Tenant = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                                userAuthUpsert.UserTypeId = 2

                                Dim authorizedUserId = _webApiClient.UserAuthClient.UpsertAuthorizedUser(userAuthUpsert)

                                webApiClient.UserAuthClient.UpsertAuthorizedUser(userAuthUpsert)
                            End If

                            ' Geocoordinates are refreshed for every active listing of each active
                            ' user row, whether or not the owner upsert above ran.
                            Dim arrlstListingIDs = WC_ListingManager.GetActiveListingIDsForProfileID(user.ProfileId)

                            For Each listingId In arrlstListingIDs
                                webApiClient.ListingClient.UpdateGeoCoordinatesForListingId(listingId)
                            Next
                        End If
                    Catch ex As Exception
                        ' An exception is rethrown, which ends the user loop and reaches the outer
                        ' Catch. There it marks the save as failed, and later users are not
                        ' processed.
                        Throw ex
                    End Try

                Next

                If mbol_PerfMon Then
                    Dim performanceActivity4 = lstPerfMon.Last()
                    If performanceActivity4 IsNot Nothing Then
                        performanceActivity4.ActivityEndDate = Date.Now
                    End If
                End If
            Catch ex As Exception
                mbol_SaveSucceeded = False
            End Try
        End If

        ' Performance data is recorded whether the save succeeded or failed.
        If mbol_PerfMon Then RecordPerformanceActivityAsync(lstPerfMon)

        ' The whole argument list is returned unchanged for the completion handler.
        e.Result = args
    End Sub

    ''' <summary>
    ''' Expects the list set as e.Result by UpdateProfileDoWork and reads the current profile ID
    ''' from index 1. ReloadDataset runs before any control state is reset.
    ''' </summary>
    Private Sub UpdateProfileCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        Dim args As List(Of Object) = CType(e.Result, List(Of Object))
        Dim intCurrentProfileID As Integer = CType(args(1), Integer)

        ' The full argument list is passed on to ReloadDataset, which hands it to the child-record
        ' and profile loaders.
        ReloadDataset(intCurrentProfileID, False, args)

        ' The indicator is refreshed with 0 after the reload.
        UpdateMembershipLevelIndicator(0)

        Dim addDropLinksEnabled As Boolean = _addDropLinksEnabled
        ' The add and drop member links are enabled exactly when cmdSave is disabled. This is read
        ' before cmdSave is re-enabled at the end of this handler. Colors and tooltips change only
        ' when the enabled state actually flips.
        _addDropLinksEnabled = Not cmdSave.Enabled
        If addDropLinksEnabled <> _addDropLinksEnabled Then
            If _addDropLinksEnabled Then
                lnkAddMember.LinkColor = mobj_linkEnabledColor.Value
                lnkDropMember.LinkColor = mobj_linkEnabledColor.Value
                toolTip.SetToolTip(lnkAddMember, "")
                toolTip.SetToolTip(lnkDropMember, "")
            Else
                lnkAddMember.LinkColor = mobj_chkMemberDisabledColor
                lnkDropMember.LinkColor = mobj_chkMemberDisabledColor
                toolTip.SetToolTip(lnkAddMember, "To add a member, save profile changes before continuing.")
                toolTip.SetToolTip(lnkDropMember, "To drop a member, save profile changes before continuing.")
            End If
        End If

        ' chkMember_Enabled decides whether the checkbox keeps an explanatory tooltip and the
        ' disabled color.
        If chkMember_Enabled Then
            toolTip.SetToolTip(chkMember, "")
            chkMember.ForeColor = mobj_chkMemberEnabledColor.Value
        Else
            toolTip.ShowAlways = True
            toolTip.SetToolTip(chkMember, "Member checkbox is disabled. To add or drop a member, save profile changes before continuing.")
            chkMember.ForeColor = mobj_chkMemberDisabledColor
        End If

        ' The flags are cleared only after the reload, so handlers that check mbol_Saving or
        ' mbol_LoadComplete do not react to the refreshed data while it loads.
        mbol_LoadComplete = True
        mbol_Saving = False
        mbol_ForceIsDirty = False

        cmdSave.Text = "Save"
        cmdSave.Enabled = True

    End Sub

#End Region

    ''' <summary>
    ''' Re-reads the profiles and restores the current profile in one of two ways. Without
    ''' UsingLoadProfilesMethod, it reruns the query in txtSQLText and moves the binding position to
    ''' the matching row. Otherwise it reloads by the IDs already in table 0. A negative
    ''' intCurrentProfileID skips the repositioning in the first path and the reload in the second.
    ''' ClearExistingData is used only by the second path.
    ''' </summary>
    Public Sub ReloadDataset(ByVal intCurrentProfileID As Integer, Optional ByVal ClearExistingData As Boolean = False, Optional aryList As List(Of Object) = Nothing)
        If Not UsingLoadProfilesMethod Then
            Me.GetProfiles(txtSQLText.Text, True, False, 0)

            ' Positions are counted in the order the rows appear in table 0. Example: rows with
            ' IDs 5, 9 and 12 and a current ID of 9 set Position to 1, and the child records are
            ' then loaded for that row.
            If intCurrentProfileID >= 0 And Me.DsProfiles1.Tables(0).Rows.Count > 0 Then
                Dim intRow = 0
                For Each drRow As DataRow In DsProfiles1.Tables(0).Rows
                    Dim intProfileID As Integer = drRow("ProfileID")
                    If intProfileID = intCurrentProfileID Then
                        Me.BindingContext(DsProfiles1, "Profile").Position = intRow
                        ' Child records are loaded only after Position points at the matching row.
                        Me.GetProfileChildRecords(False, aryList)
                    End If
                    intRow += 1
                Next
            End If
        Else

            If intCurrentProfileID >= 0 And Me.DsProfiles1.Tables(0).Rows.Count > 0 Then
                Dim intProfileIds As New List(Of Integer)
                ' The ID list keeps the current table order and includes every row, and it is then
                ' passed to LoadProfiles together with the current ID.
                For Each drRow As DataRow In DsProfiles1.Tables(0).Rows
                    Dim intProfileID As Integer = drRow("ProfileID")
                    intProfileIds.Add(intProfileID)
                Next

                Me.LoadProfiles(intProfileIds, intCurrentProfileID, ClearExistingData, aryList)
            End If
        End If
    End Sub


    ''' <summary>
    ''' txtOrgCode acts as the organization flag in text form. Exactly "True" switches to
    ''' organization mode, clears the individual name fields and disables them. Any other text,
    ''' including empty, switches to individual mode and disables the organization name without
    ''' clearing it.
    ''' </summary>
    Private Sub txtOrgCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrgCode.TextChanged
        If txtOrgCode.Text = "True" Then
            rdoOrg.Checked = True
            rdoInd.Checked = False
            txtPrefix.Text = ""
            txtFName.Text = ""
            txtMI.Text = ""
            txtLName.Text = ""
            txtSuffix.Text = ""

            txtOrgName.Enabled = True
            txtPrefix.Enabled = False
            txtFName.Enabled = False
            txtMI.Enabled = False
            txtLName.Enabled = False
            txtSuffix.Enabled = False
        Else
            rdoInd.Checked = True
            rdoOrg.Checked = False
            txtOrgName.Enabled = False
            txtPrefix.Enabled = True
            txtFName.Enabled = True
            txtMI.Enabled = True
            txtLName.Enabled = True
            txtSuffix.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Together with the two handlers below, this keeps the Work/Home radios and txtPhoneDefault in
    ''' agreement. Once the text and the radios match, reassigning them changes nothing, so the
    ''' mutual updates stop.
    ''' </summary>
    Private Sub rdoWork_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoWork.CheckedChanged

        If rdoWork.Checked = True Then
            txtPhoneDefault.Text = "Work"
        Else
            txtPhoneDefault.Text = "Home"
        End If

    End Sub

    Private Sub rdoHome_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoHome.CheckedChanged
        If rdoHome.Checked = True Then
            txtPhoneDefault.Text = "Home"
        Else
            txtPhoneDefault.Text = "Work"
        End If
        ' WriteValue pushes the new text into the data source straight away, instead of waiting
        ' for the binding's normal update.
        txtPhoneDefault.DataBindings("Text").WriteValue()

    End Sub

    ''' <summary>
    ''' Any text other than "Work", including empty, selects Home.
    ''' </summary>
    Private Sub txtPhoneDefault_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPhoneDefault.TextChanged
        If txtPhoneDefault.Text = "Work" Then
            rdoWork.Checked = True
            rdoHome.Checked = False
        Else
            rdoHome.Checked = True
            rdoWork.Checked = False
        End If
    End Sub


    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Call NewProfile()

    End Sub


    ''' <summary>
    ''' Opens the insert form maximized, as a child of this form's MDI parent. It then sets
    ''' mbol_OptionForSocialMediaPost.
    ''' </summary>
    Private Sub NewProfile()

        Dim formOpener As New FormOpener()
        Dim frm_New As New frmProfilesInsert()
        frm_New.WindowState = FormWindowState.Maximized
        frm_New.MdiParent = Me.MdiParent
        frm_New.Focus()
        frm_New.ShowInSelvaTix()

        mbol_OptionForSocialMediaPost = True

    End Sub

    ''' <summary>
    ''' Rebuilds trvSelectedAffCodes from the affiliation codes linked to the profile in
    ''' txtProfileID. Codes are grouped under one top node per code type, and a missing type is
    ''' shown as "[None]". The selected-node state is reset first, so it never points at a node that
    ''' has been removed.
    ''' </summary>
    Private Sub GetProfileAffCodes()
        Me.Cursor = Cursors.WaitCursor

        Dim dtrRecordReader As SqlDataReader
        Dim cnnSelConnection As SqlConnection
        Dim cmmSelCommand As SqlCommand
        Dim tnTopNode As TreeNode
        Dim strCurrentNode As String
        Dim strPreviousNode As String

        Try
            trvSelectedAffCodes.Nodes.Clear()
            _selectedSelectedAffCodes.Clear()
            _lastSelectedSelectedNode = Nothing

            cnnSelConnection = New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            cmmSelCommand = New SqlCommand
            ' The profile ID is bound as the @ProfileID parameter rather than joined into the SQL
            ' text. Ordering by type keeps each type's rows together, which the grouping loop
            ' depends on.
            cmmSelCommand.CommandText = "Select AffCode, IsNull(AffCodeType, '[None]') As AffCodeType From Affiliation Left Outer Join AffCodeType " &
                                        "ON Affiliation.AffCodeTypeID = AffCodeType.AffCodeTypeID Where Affiliation.AffCode " &
                                        "in (Select AffCode From AffPro Where ProfileID = @ProfileID) " &
                                        " Order By AffCodeType, AffCode"
            cmmSelCommand.Parameters.AddWithValue("@ProfileID", Me.txtProfileID.Text)
            cmmSelCommand.Connection = cnnSelConnection
            cnnSelConnection.Open()
            dtrRecordReader = cmmSelCommand.ExecuteReader()

            strCurrentNode = ""
            strPreviousNode = ""

            Do While dtrRecordReader.Read
                strCurrentNode = dtrRecordReader.Item("AffCodeType").ToString
                ' A new top node is started only when the type differs from the previous row.
                ' Example: rows (X1, Dues), (X2, Dues), (Y1, Events) give a Dues node holding X1
                ' and X2 and an Events node holding Y1.
                If strCurrentNode <> strPreviousNode Then
                    tnTopNode = New TreeNode
                    tnTopNode.Text = dtrRecordReader.Item("AffCodeType").ToString
                    Me.trvSelectedAffCodes.Nodes.Add(tnTopNode)
                End If

                Dim indexOfNode = trvSelectedAffCodes.Nodes.IndexOf(tnTopNode)
                Dim tnAffCode As New TreeNode
                tnAffCode.Text = dtrRecordReader.Item("AffCode").ToString
                ' The code is added under the most recently created top node, which is the one
                ' matching the current type.
                Dim tnNode As TreeNode = trvSelectedAffCodes.Nodes(trvSelectedAffCodes.Nodes.IndexOf(tnTopNode))
                tnNode.Nodes.Add(tnAffCode)
                tnAffCode = Nothing

                strPreviousNode = strCurrentNode
            Loop

            dtrRecordReader.Close()
            cnnSelConnection.Close()

            ' The tree is fully expanded and scrolled to its first node. An empty result leaves
            ' the tree blank.
            trvSelectedAffCodes.ExpandAll()
            If trvSelectedAffCodes.Nodes IsNot Nothing AndAlso trvSelectedAffCodes.Nodes.Count > 0 Then trvSelectedAffCodes.Nodes(0).EnsureVisible()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills trvAffCodes with every affiliation code except MEMBER and ALL. It uses the same
    ''' grouping by type as GetProfileAffCodes, but shows a missing type as "None" and leaves the
    ''' selected-code state alone.
    ''' </summary>
    Public Sub GetAffiliationCodeList()
        Me.Cursor = Cursors.WaitCursor

        Dim dtrRecordReader As SqlDataReader
        Dim cnnSelConnection As SqlConnection
        Dim cmmSelCommand As SqlCommand
        Dim tnTopNode As TreeNode
        Dim strCurrentNode As String
        Dim strPreviousNode As String

        Try

            trvAffCodes.Nodes.Clear()
            cnnSelConnection = New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            cmmSelCommand = New SqlCommand
            cmmSelCommand.CommandText = "Select AffCode, IsNull(AffCodeType, 'None') As AffCodeType From Affiliation Left Outer Join AffCodeType " &
                                        "ON Affiliation.AffCodeTypeID = AffCodeType.AffCodeTypeID Where Affiliation.AffCode <> 'MEMBER' AND Affiliation.AffCode <> 'ALL'" &
                                        " Order By AffCodeType, AffCode"
            cmmSelCommand.Connection = cnnSelConnection
            cnnSelConnection.Open()
            dtrRecordReader = cmmSelCommand.ExecuteReader

            strCurrentNode = ""
            strPreviousNode = ""

            Do While dtrRecordReader.Read
                strCurrentNode = dtrRecordReader.Item("AffCodeType").ToString
                ' As in GetProfileAffCodes, the grouping relies on the ORDER BY keeping each
                ' type's rows together. If the rows of one type were not adjacent, that type would
                ' get more than one top node.
                If strCurrentNode <> strPreviousNode Then
                    tnTopNode = New TreeNode
                    tnTopNode.Text = dtrRecordReader.Item("AffCodeType").ToString
                    Me.trvAffCodes.Nodes.Add(tnTopNode)
                End If

                Dim indexOfNode = trvAffCodes.Nodes.IndexOf(tnTopNode)
                Dim tnAffCode As New TreeNode
                tnAffCode.Text = dtrRecordReader.Item("AffCode").ToString
                Dim tnNode As TreeNode = trvAffCodes.Nodes(trvAffCodes.Nodes.IndexOf(tnTopNode))
                tnNode.Nodes.Add(tnAffCode)
                tnAffCode = Nothing

                strPreviousNode = strCurrentNode
            Loop


            dtrRecordReader.Close()
            cnnSelConnection.Close()
        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default

    End Sub

End Class
