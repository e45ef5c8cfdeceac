' Shared command entry points that the shell calls to open profile, listing, task, project and
' event screens. Most commands first pass a security element to CanExecuteCommand and do nothing
' when it returns False. Several others, such as the listing, task-hours, project and sign-up
' import commands, open their forms without that check. Each command builds a WinForms form,
' presets its controls or properties, and then either shows it modally or hands it to
' WC_WPFApplicationHelper.AddWorkspaceTab; newer screens are reached by URL through the
' web-browsing helpers. The event commands decide per event between the legacy event form and the
' back-office web app, and they collect legacy events into one IG_Event window that is shown once
' at the end.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Belbenix
Imports BelreNo
Imports WelviNo
Partial Public Class WC_WPFCommands

    'Profile commands
    Public Shared Sub Profile_FindCompanies()
        ' Opens a profile browser that is already filtered. The field dropdown is chosen by
        ' position and the true option is ticked before AddGeneralProfileCriteria is called, so
        ' these three steps must stay in this order. Reordering the dropdown's items changes which
        ' field this command filters on.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Dim Browser As New frmProfilesBrowser
            Browser.ddProfileFields.SelectedIndex = 10
            Browser.rdoTrue.Checked = True
            Browser.AddGeneralProfileCriteria()
            WC_WPFApplicationHelper.AddWorkspaceTab(Browser, False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns the opened browser so callers can run a search on it. Returns Nothing when the
    ''' permission check fails, so callers must test for that. A Nothing query is passed on as an
    ''' empty string.
    ''' </summary>
    Public Shared Function Profile_FindWithAdvancedQuery(Optional AdvancedQuery As String = Nothing) As frmProfilesBrowser
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Dim Browser As New frmProfilesBrowser()
            Browser.AddAdvancedQuery(If(AdvancedQuery Is Nothing, "", AdvancedQuery))

            WC_WPFApplicationHelper.AddWorkspaceTab(Browser, False, "", "")

            Return Browser
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Turns a set of profile IDs into an IN clause and searches with it at once. For IDs {5, 12}
    ''' the query is " Profile.ProfileID IN (5,12)". A Nothing argument becomes an empty list, which
    ''' gives " Profile.ProfileID IN ()".
    ''' </summary>
    Public Shared Sub Profile_FindAdvancedProfileIds(ProfileIds As IEnumerable(Of Integer))
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            If ProfileIds Is Nothing Then
                ProfileIds = New List(Of Integer)
            End If
            Dim AdvancedProfileQuery As String = String.Format(" Profile.ProfileID IN ({0})", String.Join(",", ProfileIds.ToList()))
            Dim Browser = Profile_FindWithAdvancedQuery(AdvancedProfileQuery)
            ' Browser is Nothing when Profile_FindWithAdvancedQuery refused to open a tab, so
            ' Search is only called on a tab that exists.
            If String.IsNullOrWhiteSpace(AdvancedProfileQuery) = False AndAlso Browser IsNot Nothing Then
                Browser.Search(Nothing, Nothing)
            End If
        End If
    End Sub

    Public Shared Sub Profile_NewOrganizationWizard()
        ' Needs both the events-module permission and the wizard permission. Plain And evaluates
        ' both CanExecuteCommand calls even when the first returns False.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True And CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.New_Organization_Wizard, False) = True Then
            Dim Form As New frmNewProfileWizard
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewProspectOrganizationWizard()
        ' Uses the same permission gate and wizard as Profile_NewOrganizationWizard, with the
        ' prospect box ticked before the dialog opens.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True And CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.New_Organization_Wizard, False) = True Then
            Dim Form As New frmNewProfileWizard
            Form.chkProspect.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Each New... command from here to Profile_NewProfile opens the same frmProfilesInsert dialog
    ''' modally. They differ only in which type radio button and which member or prospect box is
    ''' preset before ShowDialog.
    ''' </summary>
    Public Shared Sub Profile_NewOrganization()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            Form.rdoOrg.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewMember()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            ' Only the member box is set, so the organization or individual choice is left to the
            ' form's own default.
            Form.chkMember.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewMemberOrganization()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            Form.chkMember.Checked = True
            Form.rdoOrg.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewIndividual()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            Form.rdoInd.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewMemberIndividual()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            Form.chkMember.Checked = True
            Form.rdoInd.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewProspect()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            Form.chkProspect.Checked = True
            Form.ShowDialog()
        End If
    End Sub

    Public Shared Sub Profile_NewProfile()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfilesInsert
            ' Nothing is preset, so the dialog opens with whatever defaults frmProfilesInsert
            ' gives.
            Form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Creates a profile from an event sign-up record and returns the new ProfileID, or 0 if the
    ''' dialog was closed without OK. No permission check is made here.
    ''' </summary>
    Public Shared Function Profile_NewProfileFromEventSignUpHT(EventSignUpsHT As WC_EventSignUpsHT) As Integer
        Dim ProfileID As Integer = 0
        Dim Form As New frmProfilesInsert
        Dim RNewProfile As New IG_Profile
        RNewProfile.Address1 = EventSignUpsHT.Address1
        RNewProfile.Address2 = EventSignUpsHT.Address2
        RNewProfile.City = EventSignUpsHT.City
        RNewProfile.Email = EventSignUpsHT.Email
        RNewProfile.Ext = EventSignUpsHT.Ext
        RNewProfile.FName = EventSignUpsHT.FName
        RNewProfile.LName = EventSignUpsHT.LName
        ' The sign-up stores organization versus individual as a Boolean, but IG_Profile takes a
        ' number: True maps to 1 and False maps to 0.
        If EventSignUpsHT.OrgInd = False Then
            RNewProfile.OrgInd = 0
        Else
            RNewProfile.OrgInd = 1
        End If
        RNewProfile.OrgName = EventSignUpsHT.OrgName
        RNewProfile.WorkPhone = EventSignUpsHT.Phone
        RNewProfile.Prefix = EventSignUpsHT.Prefix
        RNewProfile.State = EventSignUpsHT.State
        RNewProfile.Suffix = EventSignUpsHT.Suffix
        RNewProfile.Zip = EventSignUpsHT.Zip
        RNewProfile.ZipExt = EventSignUpsHT.ZipExt

        ' These properties are set before ShowDialog so the form knows it came from a sign-up.
        ' State is copied onto the form before the profile data is populated, the attendee ID is
        ' cleared to an empty string, and the sign-up ID is passed as text.
        Form.FromEventSignUpHT = True
        Form.State = RNewProfile.State
        Form.PopulateProfileDataFromEventSignUps(RNewProfile)
        Form.EventMainEventAttendeeHTID = ""
        Form.EventsMainEventSignUpHTID = EventSignUpsHT.EventSignUpID.ToString
        Form.IsDialog = True
        Form.ShowDialog()
        ' CreatedProfileID is read only on OK. Any other result leaves ProfileID at its initial 0,
        ' which callers can use to tell that nothing was created.
        If Form.DialogResult = DialogResult.OK Then
            ProfileID = Form.CreatedProfileID
        End If
        Return ProfileID
    End Function

    Public Shared Sub Profile_ViewProfileChangeRequests_Unprocessed()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            ' A config setting chooses between the web-based change-request page and the legacy
            ' form. Its SettingValue is converted with CBool, so a value that cannot be converted
            ' throws instead of falling back to the legacy form.
            If CBool(WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.ProfileUpdateForm, "", "", WC_ConfigSetting.ProfileUpdateFormSettings.UseNewProfileUpdateForm).SettingValue) Then
                Dim LogonManager As New WC_LogonManager
                ' A logon token is built from the current session's username, password, user
                ' number, catalog and connection string. It is appended to the page URL so the
                ' browser page opens for this user.
                Dim Token As String = LogonManager.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)
                Dim BelbeNix As New WC_SystemURLManager
                WebBrowsing_ViewWebPageInDefaultBrowser(BelbeNix.GetWCPagesV12FolderPath_Secure & "/WebClient/profile/update/manage-requests.aspx?token=" & Token)
                ' Return stops the fall-through to the legacy form once the web page has been
                ' launched.
                Return
            End If
            Profile_ViewLegacyProfileChangeRequests_Unprocessed()
        End If
    End Sub

    ''' <summary>
    ''' Makes no permission check itself; the guarded route is
    ''' Profile_ViewProfileChangeRequests_Unprocessed. All requests are ticked before
    ''' GetProfileChangeRequests loads them, so the list is filled before the tab is added.
    ''' </summary>
    Public Shared Sub Profile_ViewLegacyProfileChangeRequests_Unprocessed()
        Dim Form As New frmProfileChangeRequests
        Form.chkAllRequests.Checked = True
        Form.GetProfileChangeRequests(True)
        WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
    End Sub

    ''' <summary>
    ''' Sends the user to the back-office web app. A positive ProfileId opens that profile with the
    ''' addMember flag. Nothing, zero or a negative ID opens the profile list with the newProfile
    ''' flag.
    ''' </summary>
    Public Shared Sub Profile_AddAMember(Optional ProfileId As Integer? = Nothing)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Set_Profile_As_Member, False) = True Then
            If ProfileId.HasValue AndAlso ProfileId.Value > 0 Then
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("profile/" & ProfileId.Value & "?addMember=true")
            Else
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("profiles?newProfile=true")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Routes exactly like Profile_AddAMember, including the addMember query flag, but is gated by
    ''' the prospect permission.
    ''' </summary>
    Public Shared Sub Profile_AddAProspect(Optional ProfileId As Integer? = Nothing)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Set_Profile_As_Prospect, False) = True Then
            If ProfileId.HasValue AndAlso ProfileId.Value > 0 Then
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("profile/" & ProfileId.Value & "?addMember=true")
            Else
                WebBrowsing_ViewWebPageInBackOfficeSpaApp("profiles?newProfile=true")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both drop-member settings pages are legacy web-client pages under the secure V12 folder
    ''' path. They open through the legacy-page helper, not the back-office app.
    ''' </summary>
    Public Shared Sub DropMember_ViewConfiguration()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.ebiz_DropMember, False) = True Then
            Dim BelbeNix As New WC_SystemURLManager
            Dim strURL As String = BelbeNix.GetWCPagesV12FolderPath_Secure & "/WebClient/admin/membership/batchdropsettings.aspx"
            WebBrowsing_ViewLegacyWebClientPageInDefaultBrowser(strURL)
        End If
    End Sub

    Public Shared Sub DropMember_ViewActionSettings()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.ebiz_DropMember, False) = True Then
            Dim BelbeNix As New WC_SystemURLManager
            Dim strURL As String = BelbeNix.GetWCPagesV12FolderPath_Secure & "/WebClient/admin/membership/dropactionsettings.aspx"
            WebBrowsing_ViewLegacyWebClientPageInDefaultBrowser(strURL)
        End If
    End Sub

    ''' <summary>
    ''' Gated by the member permission, not the drop-member permission used by the two settings
    ''' commands above.
    ''' </summary>
    Public Shared Sub Profile_ViewBatchDropMembers()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Set_Profile_As_Member, False) = True Then
            Dim BelbeNix As New WC_SystemURLManager
            Dim strURL As String = BelbeNix.GetWCPagesV12FolderPath_Secure & "/WebClient/profile/membership/batchdropmanagement.aspx"
            WebBrowsing_ViewLegacyWebClientPageInDefaultBrowser(strURL)
        End If
    End Sub

    ''' <summary>
    ''' Opens an insert form preloaded with the given profile's contact and address details. The
    ''' form is linked to that profile through RelatedProfileID and ASF, so the new record is
    ''' created as a related profile. It opens as a workspace tab, not a modal dialog.
    ''' </summary>
    Public Shared Sub Profile_CreateNewRelatedProfile(ProfileID As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim RelatedProfile As WC_Profile = WC_ProfileManager.GetProfile(ProfileID, "")

            Dim Form As New frmProfilesInsert
            Form.RelatedProfileID = RelatedProfile.ProfileId
            Form.RelatedProfileASF = RelatedProfile.ASF
            Form.CreateRelatedProfile = True
            Form.txtWorkPhone.Text = RelatedProfile.WorkPhone
            Form.txtExt.Text = RelatedProfile.Ext
            Form.txtEmail.Text = RelatedProfile.Email
            Form.txtWebsite.Text = RelatedProfile.Website
            Form.txtFax.Text = RelatedProfile.Fax

            Form.txtCity.Text = RelatedProfile.City
            Form.ddState.Text = RelatedProfile.State
            Form.txtZip.Text = RelatedProfile.Zip
            Form.txtCounty.Text = RelatedProfile.County
            Form.txtAddress1.Text = RelatedProfile.Address1
            Form.txtAddress2.Text = RelatedProfile.Address2
            Form.txtHomePhone.Text = RelatedProfile.HomePhone

            ' Organization is cleared before individual is set, so the new related profile is an
            ' individual whatever the form's default.
            Form.rdoOrg.Checked = False
            Form.rdoInd.Checked = True

            WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Prefills the relation form with the profile ID and with its ASF, which is looked up
    ''' separately, then opens the form as a non-modal tab.
    ''' </summary>
    Public Shared Sub Profile_RelateExistingProfile(ProfileID As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfileRelationsInsert
            Form.txtProfileID.Text = ProfileID.ToString()
            Form.txtASF.Text = WC_ProfileManager.GetProfileASF(ProfileID)
            WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
            Dim p = WC_ProfileManager.GetProfile(ProfileID, "")
        End If
    End Sub

    ''' <summary>
    ''' Modal variant of Profile_RelateExistingProfile. The caller fixes the relation type, and the
    ''' title, main-contact and communication fields are hidden. Returns the form's RelatedProfileID
    ''' after it closes, or 0 when permission is denied.
    ''' </summary>
    Public Shared Function Profile_RelateExistingProfileWithGivenRelationType(ProfileID As Integer, RelationTypeToUse As String) As Integer
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, False) = True Then
            Dim Form As New frmProfileRelationsInsert
            Form.txtProfileID.Text = ProfileID.ToString()
            Form.txtASF.Text = WC_ProfileManager.GetProfileASF(ProfileID)
            Form.RelationTypeToUse = RelationTypeToUse
            Form.txtTitle.Visible = False
            Form.Label7.Visible = False
            Form.chkMainContact.Visible = False
            Form.chkReceivesCommunication.Visible = False
            Form.ShowDialog()
            Return Form.RelatedProfileID
        End If
        Return 0
    End Function

    Public Shared Function Profile_GetProfileByProfileID(ProfileID As Integer) As WC_Profile
        Dim p As New WC_Profile
        Dim PM As New WC_ProfileManager
        p = WC_ProfileManager.GetProfile(ProfileID, "")
        Return p
    End Function

    ''' <summary>
    ''' Reads the whole system settings record on every call and returns only its revenue anonymous
    ''' profile ID.
    ''' </summary>
    Public Shared Function GetAnonymousProfileID() As Integer
        Dim SystemSettings As New WC_SystemSettings
        Dim SystemSettingsManager As New WC_SystemSettingsManager
        SystemSettings = WC_SystemSettingsManager.GetSystemSettings()

        Return SystemSettings.Revenue_AnnonymousProfileID
    End Function

    Public Shared Function CanChangeProfileMembershipLevelAndApplyChanges() As Boolean
        ' Member-level changes are allowed exactly when the Set_Profile_As_Member permission check
        ' passes.
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Set_Profile_As_Member, False) = True Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Makes no permission check. The integer ProfileID is converted implicitly to text for the
    ''' field, and the activation flag reaches the form before the modal dialog opens.
    ''' </summary>
    Public Shared Sub Listing_NewListing(ProfileID As Integer, Optional IsFromMemberActivation As Boolean = False)
        Dim Form As New frmListingInsert
        Form.IsFromMemberActivation = IsFromMemberActivation
        Form.txtProfileID.Text = ProfileID
        Form.ShowDialog()
    End Sub

    'Task commands
    Public Shared Sub Task_NewTask(Optional ProfileID As Integer = Nothing)
        ' An omitted ProfileID is Nothing, which for Integer means 0, so the field shows "0"
        ' instead of staying empty.
        Dim Form As New frmTasksInsert
        Form.txtProfileID.Text = ProfileID.ToString()
        WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
    End Sub

    ''' <summary>
    ''' Overload for several profiles. Each ArrayList element is converted to Integer as the loop
    ''' reads it, so a non-numeric element throws before the tab opens.
    ''' </summary>
    Public Shared Sub Task_NewTask(aryProfileID As ArrayList)
        Dim Form As New frmTasksInsert
        For Each objProfileID As Integer In aryProfileID
            Form.alProfileIDs.Add(objProfileID)
        Next
        WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
    End Sub


    Public Shared Sub Task_NewProjectTask(ProjectID As Integer)
        Dim Form As New frmTasksInsert
        ' A zero or negative project ID leaves the form's ProjectID untouched, which gives a task
        ' with no project link.
        If ProjectID > 0 Then Form.ProjectID = ProjectID
        WC_WPFApplicationHelper.AddWorkspaceTab(Form, False, "", "")
    End Sub

    Public Shared Sub Task_FindTask()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Tasks_And_Projects_Module, False) = True Then
            ' Only one task browser is kept. If one is already open, its tab is selected instead
            ' of adding a second.
            If WC_WPFApplicationHelper.IsWorkspaceFormOpen(GetType(frmTasksBrowser)) = False Then
                WC_WPFApplicationHelper.AddWorkspaceTab(New frmTasksBrowser, False, "", "")
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(frmTasksBrowser))
            End If
        End If
    End Sub

    Public Shared Sub Task_ViewTask(TaskID As Integer)
        ' Wraps the single ID in a list and reuses Task_ViewTasks.
        Task_ViewTasks(New List(Of Integer) From {TaskID}, 0)
    End Sub

    Public Shared Sub Task_ViewTasks(TaskIDs As List(Of Integer), Optional SelectedTaskID As Integer = 0)
        ' Each ID is passed, in list order, to AddTaskToTaskMainForm on one IG_Task instance.
        Dim Task_MainForm As New IG_Task
        For Each TaskID In TaskIDs
            Task_MainForm.AddTaskToTaskMainForm(TaskID, True)
        Next
    End Sub

    Public Shared Sub Task_TaskHoursAdd(TaskID As Integer)
        Dim form As New frmTaskUserTime
        ' Insert mode with only TaskID set, so the modal form records new time against that task.
        form.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
        form.TaskID = TaskID
        form.ShowDialog()
    End Sub

    Public Shared Sub Task_TaskHoursEdit(TaskID As Integer, TaskUserTimeID As Integer)
        Dim form As New frmTaskUserTime
        ' Update mode needs both the task ID and the time-entry ID so the form can load the
        ' existing row.
        form.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Update
        form.TaskID = TaskID
        form.ID = TaskUserTimeID
        form.ShowDialog()
    End Sub

    Public Shared Sub Task_TaskHoursDelete(TaskUserTimeID As Integer)
        ' Deletes by ID alone: only ID is set on the entity before it goes to the manager. No
        ' confirmation or permission check happens here.
        Dim TUT As New WC_TasksUserTime
        TUT.ID = TaskUserTimeID
        Dim TUTMgr As New WC_TasksUserTimeManager
        TUTMgr.Delete(TUT, Nothing, Nothing)
    End Sub

    ''project task
    Public Shared Sub Project_NewProject()
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectInsert, False, "", "")
    End Sub


    ''' <summary>
    ''' Overload that seeds a project from an event. A non-positive EventID falls back to the blank
    ''' project tab.
    ''' </summary>
    Public Shared Sub Project_NewProject(EventID As Integer)
        If EventID <= 0 Then
            WC_WPFCommands.Project_NewProject()
            Exit Sub
        End If
        Dim EventMgr As New WC_EventManager
        Dim objEvent As WC_Event = EventMgr.GetEvent(EventID)


        ' Owner, assignee, event link, due date and name are copied from the event. The form is
        ' then shown with ShowInSelvaTix instead of AddWorkspaceTab.
        Dim Form As New frmProjectInsert
        Form.txtProfileID.Text = objEvent.ProfileID
        Form.ddAssignedTo.SelectedValue = objEvent.AssignedTo
        Form.txtEventID.Text = objEvent.EventId
        Form.dteDateDue.Value = objEvent.EventDate
        Form.txtProjectName.Text = objEvent.EventName
        Form.ShowInSelvaTix()
    End Sub

    Public Shared Sub Project_FindProject()
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectBrowser, False, "", "")
    End Sub

    Public Shared Sub Project_ViewProject(ProjectID As Integer)
        Dim form As New frmProjectMain
        ' The form receives its query as text. The ID is an Integer, so only digits reach the
        ' WHERE clause.
        form.txtSQLText.Text = "Select * From Project Where ProjectID = " & ProjectID.ToString()
        WC_WPFApplicationHelper.AddWorkspaceTab(form, False, "", "")
    End Sub

    Public Shared Sub Project_ViewProjectTemplates()
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectTemplate, False, "", "")
    End Sub

    Public Shared Sub Project_ViewProjectSummary()
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectGantt, False, "", "")
    End Sub

    ''' <summary>
    ''' Opens each event according to its stored version. Version 0 marks a legacy event: when
    ''' EventsUsingVersion2 is on, the user is offered conversion; otherwise, or when conversion is
    ''' declined or blocked, the event is queued on the shared IG_Event window. Version 1 and above
    ''' go straight to the back-office web app.
    ''' </summary>
    Public Shared Sub Event_ViewEvents(EventIDs As List(Of Integer))

        Dim ApiClient As New WC_EventManager
        Dim Event_MainForm As New IG_Event
        ' anyAdded records whether any event was queued. The legacy window is shown once after the
        ' loop, and not at all when every event went to the web app.
        Dim anyAdded As Boolean = False

        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Events_Module, True) = True Then
            For Each EventID In EventIDs
                ' Non-positive IDs are skipped without a message.
                If EventID > 0 Then
                    Dim objEvent As New WC_Event
                    objEvent = ApiClient.GetEvent(EventID)

                    If objEvent.Version = 0 Then 'this is an old event

                        If WC_WPFCommonDataManager.EventsUsingVersion2() Then
                            Dim result As System.Windows.MessageBoxResult = Nothing
                            Dim PromptMessage As String = "You are opening an event created in the previous event management system.  Would you like to convert this event and manage it in the new event management system?" & vbNewLine & vbNewLine
                            ' The survey warning is added only when the event has surveys, because
                            ' conversion does not carry surveys over.
                            If ApiClient.GetEventSurveyCount(EventID) > 0 Then
                                PromptMessage = PromptMessage & "Please note that this Event has surveys tied to it and surveys cannot be converted.  They must be manually re-created as Custom Fields." & vbNewLine & vbNewLine
                            End If
                            PromptMessage = PromptMessage & "Click Yes to convert the event and open the event in the new system.  Click No to open the event in the previous system."
                            ' The WinForms DialogResult is stored in a WPF MessageBoxResult. The
                            ' Yes and No cases still match because both enums use the same
                            ' underlying values for Yes and No.
                            result = System.Windows.Forms.MessageBox.Show(PromptMessage, "Upgrade Event", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            Select Case result

                                Case System.Windows.MessageBoxResult.Yes
                                    'first confirm that all signups are not pending or without a profile id
                                    If ApiClient.GetEventPendingRegistrationCount(EventID) > 0 Then
                                        ' Conversion is refused while sign-ups are still pending
                                        ' or lack invoices. In either case the user is told how to
                                        ' resolve it, and the event is queued in the legacy window
                                        ' so the work can be done there.
                                        System.Windows.Forms.MessageBox.Show("The event you are attempting to convert has sign up records that have not yet been accepted.  Before you can convert the event you will need to accept these sign up records." & vbNewLine & vbNewLine & "You can do this by clicking on the ""X pending registrations for this event"" link at the top of the ""Sign Ups"" tab of the event.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                        anyAdded = True
                                        Continue For
                                    ElseIf ApiClient.CheckIfEventHasSignUpsNeedingInvoices(EventID) Then
                                        System.Windows.Forms.MessageBox.Show("The event you are attempting to convert has sign up records that have not yet had invoices created.  Before you can convert the event, please create invoices for all existing sign ups." & vbNewLine & vbNewLine & "You can do this for all sign ups with a ProfileID in the ""Invoices"" tab of the event – click the ""Generate Invoice/Payment Records"" link at the top of the tab.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                        anyAdded = True
                                        Continue For
                                    End If

                                    ' The event is upgraded and opened in the web app only after
                                    ' both checks pass. Continue For then skips the legacy
                                    ' queueing below.
                                    ApiClient.UpdateEventToVersion3(EventID)
                                    WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString)

                                    Continue For
                                Case System.Windows.MessageBoxResult.No
                                    Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                    anyAdded = True
                                    Continue For
                                ' Any other result skips the event entirely.
                                Case Else
                                    Continue For
                            End Select
                        End If

                        ' Reached only for legacy events when EventsUsingVersion2 is off, so they
                        ' open in the legacy window without a prompt.
                        Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                        anyAdded = True
                    ElseIf objEvent.Version >= 1.0 Then
                        WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString)
                    End If

                End If
            Next
            If anyAdded Then
                Event_MainForm.AddMultipleEventsToEventMainFormShow()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens one registrations page per ID in the web app. There is no permission check and no
    ''' filtering of non-positive IDs.
    ''' </summary>
    Public Shared Sub Event_ManageRegistrations(EventIDs As List(Of Integer))
        For Each EventID In EventIDs
            WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString & "/registrations")
        Next
    End Sub

    ''' <summary>
    ''' Works like Event_ViewEvents, with two differences. It always prompts for legacy events,
    ''' whatever EventsUsingVersion2 says. It also sends every other version to the web app. The
    ''' permission check passes False instead of True as its second argument.
    ''' </summary>
    Public Shared Sub Event_EditEvents(EventIDs As List(Of Integer))

        Dim ApiClient As New WC_EventManager
        Dim Event_MainForm As New IG_Event
        Dim anyAdded As Boolean = False

        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Events_Module, False) = True Then
            For Each EventID In EventIDs
                If EventID > 0 Then
                    Dim objEvent As New WC_Event

                    objEvent = ApiClient.GetEvent(EventID)

                    If objEvent.Version = 0 Then 'this is an old event
                        Dim result As System.Windows.MessageBoxResult = Nothing
                        Dim PromptMessage As String = "You are opening an event created in the previous event management system.  Would you like to convert this event and manage it in the new event management system?" & vbNewLine & vbNewLine
                        If ApiClient.GetEventSurveyCount(EventID) > 0 Then
                            PromptMessage = PromptMessage & "Please note that this Event has surveys tied to it and surveys cannot be converted.  They must be manually re-created as Custom Fields." & vbNewLine & vbNewLine
                        End If
                        PromptMessage = PromptMessage & "Click Yes to convert the event and open the event in the new system.  Click No to open the event in the previous system."
                        result = System.Windows.Forms.MessageBox.Show(PromptMessage, "Upgrade Event", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Select Case result

                            Case System.Windows.MessageBoxResult.Yes
                                'first confirm that all signups are not pending or without a profile id
                                If ApiClient.GetEventPendingRegistrationCount(EventID) > 0 Then
                                    System.Windows.Forms.MessageBox.Show("The event you are attempting to convert has sign up records that have not yet been accepted.  Before you can convert the event you will need to accept these sign up records." & vbNewLine & vbNewLine & "You can do this by clicking on the ""X pending registrations for this event"" link at the top of the ""Sign Ups"" tab of the event.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                    anyAdded = True
                                    Continue For
                                ElseIf ApiClient.CheckIfEventHasSignUpsNeedingInvoices(EventID) Then
                                    System.Windows.Forms.MessageBox.Show("The event you are attempting to convert has sign up records that have not yet had invoices created.  Before you can convert the event, please create invoices for all existing sign ups." & vbNewLine & vbNewLine & "You can do this for all sign ups with a ProfileID in the ""Invoices"" tab of the event – click the ""Generate Invoice/Payment Records"" link at the top of the tab.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                    anyAdded = True
                                    Continue For
                                End If

                                ApiClient.UpdateEventToVersion3(EventID)
                                WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID)

                                Continue For
                            Case System.Windows.MessageBoxResult.No
                                Event_MainForm.AddMultipleEventsToEventMainForm_Add(EventID, True)
                                anyAdded = True
                                Continue For
                        End Select

                    Else

                        ' Every version other than 0, including a negative one, is opened in the
                        ' web app here.
                        WebBrowsing_ViewWebPageInBackOfficeSpaApp( _
                            "/event/" & EventID)

                    End If

                End If
            Next
            If anyAdded Then

                ' Shows the queued legacy events once, as Event_ViewEvents does.
                Event_MainForm.AddMultipleEventsToEventMainFormShow()

            End If
        End If
    End Sub

    Public Shared Sub Event_ViewEvent(EventID As Integer)
        Event_ViewEvents(New List(Of Integer) From {EventID})
    End Sub

    Public Shared Sub Event_EditEvent(EventID As Integer)
        ' When EventsUsingVersion2 is on, the web app is opened directly without loading the event
        ' or checking its version. Otherwise this behaves like Event_ViewEvent.
        If WC_WPFCommonDataManager.EventsUsingVersion2() = True Then
            WebBrowsing_ViewWebPageInBackOfficeSpaApp("/event/" & EventID.ToString)
            Return
        End If
        Event_ViewEvents(New List(Of Integer) From {EventID})
    End Sub


    Public Shared Sub Event_ViewEvent_EventSignUps(EventID As Integer)
        ' Depends on Event_ViewEvent having opened or focused the legacy frmEventsMain form. The
        ' tab is chosen by index 2, so reordering that form's tabs changes which one is shown.
        Event_ViewEvent(EventID)
        Dim frm As frmEventsMain = WC_WPFApplicationHelper.GetWindowsFormChild("frmEventsMain")
        frm.SetSelectedTab(2)
    End Sub

End Class
