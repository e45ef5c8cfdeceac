' Supports a profile browser form. On demand it fills the filter lists for whichever tab is
' selected, runs a caller-supplied profile query into DsProfileSelector1, and then picks the grid
' columns to show from mobj_ProfileSelectorGridSettings. The chosen profiles then go one of two
' ways: they open in a main profile window, or, in lookup mode, their IDs go back to the calling
' form. The tab loaders use a load-once rule: an empty item count or a flag decides whether a list
' is queried. Several loaders share SqlConnection1 and close it in Finally blocks.
#Region "Imports"

Imports System.Text
Imports SystemHttp = System.Web
Imports BelreNo
Imports WelviNo
Imports SyvaLio
Imports ElsaRo
Imports System.Data.SqlClient
Imports System.Web.UI
Imports ElsaRo.VotingView.ViewModel
Imports TeltaTia
Imports WC_Comm
Imports System.Collections
Imports System.Collections.Generic

#End Region

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Builds an ordered list of column names, one for each display flag that is True in
    ''' mobj_ProfileSelectorGridSettings, and hands it to ShowListingDataColumns for dgProfiles. The
    ''' order of the checks is the order of the list. If every flag is False, an empty list is
    ''' passed. Both GetProfiles and GetDataViews call this after reloading, so the visible columns
    ''' always follow the current settings object.
    ''' </summary>
    Private Sub GetColumnsToDisplayInDatagrid()
        Dim agd As New XceedGridDisplay
        Dim sl_columns As New ArrayList
        If Me.mobj_ProfileSelectorGridSettings.ShowProfileName Then
            ' The strings added here are column names rather than captions, so each must match a
            ' column in the Profile data exactly. The profile-name flag maps to the column named
            ' ASF.
            sl_columns.Add("ASF")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowReportName Then
            sl_columns.Add("ReportName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowWorkPhone Then
            sl_columns.Add("WorkPhone")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowHomeTollFreePhone Then
            ' Some flag names differ from their column names. The home/toll-free flag adds
            ' HomePhone, the mobile flag adds CellPhone, and the state/province flag adds State.
            sl_columns.Add("HomePhone")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMobilePhone Then
            sl_columns.Add("CellPhone")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowEmail Then
            sl_columns.Add("Email")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowFax Then
            sl_columns.Add("Fax")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowCity Then
            sl_columns.Add("City")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowStateProv Then
            sl_columns.Add("State")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowZipPostalCode Then
            sl_columns.Add("Zip")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowCounty Then
            sl_columns.Add("County")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowCountry Then
            sl_columns.Add("Country")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowWebsite Then
            sl_columns.Add("Website")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowAddress1 Then
            sl_columns.Add("Address1")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowAddress2 Then
            sl_columns.Add("Address2")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSoldBy Then
            ' The sold-by and assigned-to flags show the username columns, not numeric user keys.
            sl_columns.Add("SoldByUsername")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowAssignedTo Then
            sl_columns.Add("AssignedToUsername")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMember Then
            sl_columns.Add("Member")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowProspect Then
            sl_columns.Add("Prospect")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowInactive Then
            sl_columns.Add("Inactive")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowProfileID Then
            sl_columns.Add("ProfileId")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowOrgIndicator Then
            sl_columns.Add("OrgInd")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowProfileStatus Then
            sl_columns.Add("CustStatus")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowPrefix Then
            sl_columns.Add("Prefix")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowFirstName Then
            sl_columns.Add("FirstName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMI Then
            sl_columns.Add("Mi")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastName Then
            sl_columns.Add("LastName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSuffix Then
            sl_columns.Add("Suffix")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSalFormal Then
            sl_columns.Add("SalFormal")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSalInformal Then
            sl_columns.Add("SalInformal")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSalMailLabel Then
            sl_columns.Add("SalMailLabel")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSal4 Then
            sl_columns.Add("Sal4")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSal5 Then
            sl_columns.Add("Sal5")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSal6 Then
            sl_columns.Add("Sal6")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowTitle Then
            sl_columns.Add("Title")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSuffix Then
            sl_columns.Add("Suffix")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileName Then
            ' Every MainProfile flag maps to a column whose name starts with MainContact, for
            ' example ShowMainProfileWorkPhone to MainContactWorkPhone.
            sl_columns.Add("MainContactName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileWorkPhone Then
            sl_columns.Add("MainContactWorkPhone")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileHomePhone Then
            sl_columns.Add("MainContactHomePhone")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileEmail Then
            sl_columns.Add("MainContactEmail")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowNextContactDate Then
            sl_columns.Add("NextContactDate")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowProfileID Then
            sl_columns.Add("ProfileId")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowCustomers Then
            sl_columns.Add("Customers")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowEmployeesFT Then
            sl_columns.Add("EmployeesFT")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowEmployeesPT Then
            sl_columns.Add("EmployeesPT")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfilePrefix Then
            sl_columns.Add("MainContactPrefix")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileFirstName Then
            sl_columns.Add("MainContactFirstName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileMI Then
            sl_columns.Add("MainContactMI")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileLastName Then
            sl_columns.Add("MainContactLastName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMainProfileSuffix Then
            sl_columns.Add("MainContactSuffix")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowAnnualDues Then
            sl_columns.Add("AnnualDues")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMembershipLevel Then
            sl_columns.Add("MembershipLevelName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowMemberSince Then
            sl_columns.Add("MemberSince")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowExt Then
            sl_columns.Add("Ext")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowUnits Then
            sl_columns.Add("NumberOfUnits")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowProfileType() Then
            sl_columns.Add("ProfileTypeName")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowManagementCompany Then
            sl_columns.Add("ManagementCompanyNames")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowOwner Then
            sl_columns.Add("OwnerNames")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowRole Then
            sl_columns.Add("Role")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowPrimaryCategory Then
            sl_columns.Add("PrimaryCategory")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowListingLevel Then
            sl_columns.Add("ListingLevel")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowDetailListingLevel Then
            sl_columns.Add("DetailListingLevel")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowExternalID Then
            sl_columns.Add("ExternalId")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowGender Then
            sl_columns.Add("Gender")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowPreferredPaymentMethod Then
            sl_columns.Add("PreferredPaymentMethod")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowPreferredBillingMethod Then
            sl_columns.Add("PreferredBillingMethod")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowRelatedOrganization Then
            sl_columns.Add("RelatedOrganization")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowReceivesCommunication Then
            sl_columns.Add("ReceivesCommunication")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowNonDuesBillings Then
            sl_columns.Add("NonDuesBillings")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowDuesDatePaid Then
            sl_columns.Add("DuesDatePaid")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowDuesAnchorMonth Then
            sl_columns.Add("DuesAnchorMonth")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowSumofAmountDue Then
            sl_columns.Add("SumOfAmountDue")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastEventAttended Then
            sl_columns.Add("LastEventAttended")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastEventSignedUpfor Then
            sl_columns.Add("LastEventSignedUpFor")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowEventsPast12Months Then
            sl_columns.Add("EventsPast12Months")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowReferralsPast12Months Then
            sl_columns.Add("ReferralsPast12Months")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastLoginDate Then
            sl_columns.Add("LastLoginDate")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastContactDate Then
            sl_columns.Add("LastContactDate")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowLastContactType Then
            sl_columns.Add("LastContactType")
        End If
        If Me.mobj_ProfileSelectorGridSettings.ShowContactsPast12Months Then
            sl_columns.Add("ContactsPast12Months")
        End If
        ' Worked example: if only ShowEmail and ShowCity are True, the list is {"Email", "City"}
        ' in that order, and that is what the grid display receives.
        agd.ShowListingDataColumns(Me.dgProfiles, sl_columns)
    End Sub

    ''' <summary>
    ''' Runs the loader for the currently selected tab, chosen by the tab's caption text. A caption
    ''' that matches no Case does nothing, so renaming a tab silently stops its lists from loading.
    ''' Most branches query only while their list is empty, which means returning to a tab neither
    ''' re-queries nor duplicates entries.
    ''' </summary>
    Private Sub GetDropDownItems()
        Select Case TabControl1.SelectedTab.Text
            Case "Profile Info"
                ' The profile-fields list may already hold other entries, so its count cannot show
                ' whether the extras were added; this flag does. Because of it, the extra entries
                ' are appended once per form instance.
                If mbol_AddedCustomFieldsToProfileFieldsDropDown = False Then
                    If WC_AssociationInfoManager.IsApartmentAssociation = True Then
                        ' The Contains check keeps the apartment-only entry from being added
                        ' twice, even if this block runs again.
                        If ddProfileFields.Items.Contains("Number of Units") = False Then
                            Me.ddProfileFields.Items.Add("Number of Units")
                        End If
                    End If

                    Dim scm As New WC_ConfigSettingManager
                    ' Reads the smart-client settings and keeps only two of them. Names are
                    ' compared after lowering both sides, so case does not matter. CBool throws if
                    ' the stored value is not a Boolean-convertible string such as "True" or "1".
                    Dim config_settings As List(Of WC_ConfigSetting) = scm.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.SmartClients, "", "", True, False, 0)
                    For Each cs As WC_ConfigSetting In config_settings
                        Select Case cs.SettingName.ToString.ToLower
                            Case WC_ConfigSetting.SmartClientSettings.UseExternalId.ToString.ToLower
                                mbol_UseExternalId = CBool(cs.SettingValue)
                            Case WC_ConfigSetting.SmartClientSettings.ExternalIdName.ToString.ToLower
                                mstr_ProfileExternalIdName = cs.SettingValue.Trim
                        End Select
                    Next
                    ' The external ID entry is added only when the feature is on and a non-blank
                    ' name is configured. The list entry is that configured name itself.
                    If mbol_UseExternalId = True Then
                        If String.IsNullOrWhiteSpace(mstr_ProfileExternalIdName) = False Then
                            ddProfileFields.Items.Add(mstr_ProfileExternalIdName)
                        End If
                    End If

                    ' Each custom field is listed with a "Custom " prefix, so a field named Region
                    ' appears as "Custom Region", kept apart from the built-in field names. The
                    ' order follows the query's sort by name.
                    Dim data As New IG_Data("")
                    data.OpenDataReader("Select Name From CustomFields Order By Name")
                    Do While data.DataReader.Read
                        Me.ddProfileFields.Items.Add("Custom " + data.DataReader.GetString(0))
                    Loop

                    data.CloseDataReader()
                    data.Dispose()


                    ' The flag is set only after every entry is appended. If a query throws
                    ' partway through, the flag stays False and the branch runs again on the next
                    ' visit to the tab.
                    mbol_AddedCustomFieldsToProfileFieldsDropDown = True
                End If

            Case "Affiliation Code Info"
                ' The code lists are loaded only while empty. After loading, the first entry is
                ' selected so that a non-empty list never starts with no selection.
                If Me.ddAffCodes.Items.Count = 0 Then
                    GetAffCodeList()
                    If Me.ddAffCodes.Items.Count > 0 Then
                        Me.ddAffCodes.SelectedIndex = 0
                    End If
                End If

            Case "Category Info"
                If Me.ddCatCodes.Items.Count = 0 Then
                    GetCategoryCodeList()
                    If Me.ddCatCodes.Items.Count > 0 Then
                        Me.ddCatCodes.SelectedIndex = 0
                    End If
                End If

            Case "Sub-Category Info"
                If Me.ddSubCatCodes.Items.Count = 0 Then
                    GetSubCategoryCodeList()
                    If Me.ddSubCatCodes.Items.Count > 0 Then
                        Me.ddSubCatCodes.SelectedIndex = 0
                    End If
                End If

            ' The revenue and user lists load once, but the four operator lists are reset to their
            ' first entry on every visit to this tab. Those lists must already hold at least one
            ' entry, because setting index 0 on an empty ComboBox throws.
            Case "Billing Info"
                If Me.ddRevenueItem.Items.Count = 0 Then
                    GetRevenueItems()
                End If
                If Me.ddSoldBy.Items.Count = 0 Then
                    GetSoldByUsers()
                End If
                Me.ddAmtPerCycleOperator.SelectedIndex = 0
                Me.ddYearlyAmtOperator.SelectedIndex = 0
                Me.ddAmtPerCycleOperator2.SelectedIndex = 0
                Me.ddYearlyAmtOperator2.SelectedIndex = 0

            Case "My Data Views"
                If Me.ddDataViews.Items.Count = 0 Then
                    GetDataViews()
                End If

            ' Activity types are added in the order the database returns them, since this query
            ' has no sort.
            Case "Member Activity"
                If Me.ddMemberActivity.Items.Count = 0 Then
                    Dim data As New IG_Data("")
                    data.OpenDataReader("Select ActivityType From MemberActivityType")
                    Do While data.DataReader.Read
                        Me.ddMemberActivity.Items.Add(data.DataReader.GetString(0))
                    Loop
                    data.CloseDataReader()
                    data.Dispose()
                End If

            ' Three tab captions share this branch. mbol_UseCivicData chooses between a fixed
            ' local field table and the field list from IG_CapWiz. Either source must expose Name
            ' and Value columns, because the display and value members set below refer to them.
            Case "CapWiz", "CQ Roll Call", "Civic Data"
                If ddCapWizFields.Items.Count = 0 Then
                    If mbol_UseCivicData = True Then
                        ' Each row pairs a caption shown to the user (Name) with the field key
                        ' kept as the value (Value).
                        Dim dt As New DataTable
                        Dim dcName As New DataColumn("Name", GetType(String))
                        Dim dcValue As New DataColumn("Value", GetType(String))
                        dt.Columns.Add(dcName)
                        dt.Columns.Add(dcValue)
                        Dim dtrBlankRow = dt.NewRow()
                        Dim dtrOcid = dt.NewRow()
                        Dim dtrOcidDescr = dt.NewRow()
                        Dim dtrRepDisplayName = dt.NewRow()
                        Dim dtrRepFirstName = dt.NewRow()
                        Dim dtrRepLastName = dt.NewRow()
                        Dim dtrRepOffice = dt.NewRow()
                        Dim dtrRepParty = dt.NewRow()

                        ' The blank row is added first, so index 0 is an empty choice and the real
                        ' fields start at index 1.
                        dtrBlankRow(0) = ""
                        dtrBlankRow(1) = ""
                        dtrOcid(0) = "Open Civic District Id"
                        dtrOcid(1) = "Ocid"
                        dtrOcidDescr(0) = "District Description"
                        dtrOcidDescr(1) = "OcidDescr"
                        dtrRepDisplayName(0) = "Rep Display Name"
                        dtrRepDisplayName(1) = "RepDisplayName"
                        dtrRepFirstName(0) = "Rep First Name"
                        dtrRepFirstName(1) = "RepFirstName"
                        dtrRepLastName(0) = "Rep Last Name"
                        dtrRepLastName(1) = "RepLastName"
                        dtrRepOffice(0) = "Rep Office"
                        dtrRepOffice(1) = "RepOffice"
                        dtrRepParty(0) = "Rep Party"
                        dtrRepParty(1) = "RepParty"
                        dt.Rows.Add(dtrBlankRow)
                        dt.Rows.Add(dtrOcid)
                        dt.Rows.Add(dtrOcidDescr)
                        dt.Rows.Add(dtrRepDisplayName)
                        dt.Rows.Add(dtrRepFirstName)
                        dt.Rows.Add(dtrRepLastName)
                        dt.Rows.Add(dtrRepOffice)
                        dt.Rows.Add(dtrRepParty)
                        ddCapWizFields.DataSource = dt
                    Else
                        Dim capwiz As New IG_CapWiz
                        Me.ddCapWizFields.DataSource = capwiz.GetCapWizProfileSelectorFields(True)
                    End If
                    Me.ddCapWizFields.DisplayMember = "Name"
                    Me.ddCapWizFields.ValueMember = "Value"
                    ' Chooses the starting selection by row count. With no rows nothing is
                    ' selected. With one row that row is selected. With more rows index 1 is
                    ' selected to skip the leading blank row. For example, the local civic table
                    ' has 8 rows, so "Open Civic District Id" starts selected. The expression list
                    ' is set to its first entry in the non-empty cases.
                    Select Case Me.ddCapWizFields.Items.Count
                        Case 0
                        Case 1
                            Me.ddCapWizFields.SelectedIndex = 0
                            Me.ddCapWizExpression.SelectedIndex = 0
                        Case Else
                            Me.ddCapWizFields.SelectedIndex = 1
                            Me.ddCapWizExpression.SelectedIndex = 0
                    End Select

                    ' GetCapWizValues is called only on this first load, after the field and
                    ' expression selections have been set.
                    Me.GetCapWizValues()
                End If
            ' Unlike the other branches, this one has no load-once guard. It calls init on
            ' _voterVoiceForm on every visit, and does nothing when that field is Nothing.
            Case "VoterVoice"
                If _voterVoiceForm IsNot Nothing Then
                    _voterVoiceForm.init()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Replaces the Profile table with the result of the supplied SQL text, which runs exactly as
    ''' given. It then applies the optional add-on steps chosen in the UI, updates the count label
    ''' and the Select button, and refreshes the visible columns. Exceptions are rethrown to the
    ''' caller without any UI handling here.
    ''' </summary>
    Public Sub GetProfiles(ByVal SQLText As String)

        Try
            DsProfileSelector1.Tables("Profile").Clear()
            ' A CommandTimeout of 0 makes ADO.NET wait with no limit, so a slow search is not cut
            ' off by the default timeout.
            daProfiles.SelectCommand.CommandTimeout = 0
            daProfiles.SelectCommand.CommandText = SQLText
            daProfiles.Fill(DsProfileSelector1, "Profile")
            ' The add-on steps run only after the base fill, in this fixed order, each one gated
            ' by its own checkbox or drop-down.
            If chkIncludeRelatedProfiles.Checked Then
                IncludeRelatedProfiles()
            End If
            If chkIncludePrimaryRelatedProfiles.Checked Then
                AddPrimaryRelationsToDataSet()
            End If
            If Me.chkIncludeMainContacts.Checked Then
                Me.AddMainContactRelationsToDataSet()
            End If
            If Me.chkIncludeReceivesCommunication.Checked Then
                Me.AddReceivesCommunicationsRelationsToDataSet()
            End If
            ' The relation-type and relation-role steps need the drop-down to be enabled and a
            ' selection past index 0, so index 0 works as "none".
            If Me.ddIncludeProfileWithRelationType.Enabled = True Then
                If Me.ddIncludeProfileWithRelationType.SelectedIndex > 0 Then
                    AddProfilesRelatedByRelationType()
                End If
            End If
            If Me.ddIncludeProfileWithRelationRole.Enabled = True Then
                If Me.ddIncludeProfileWithRelationRole.SelectedIndex > 0 Then
                    AddProfilesRelatedByRelationRole()
                End If
            End If


            ' The count is taken after all add-ons, so the label and the Select button reflect the
            ' final table. With zero rows the button is disabled.
            If DsProfileSelector1.Tables("Profile").Rows.Count = 0 Then
                Me.cmdSelect.Enabled = False
                Me.lblRecordCount.Text = "Sorry, No Profiles Were Found. - Please Try Again."
            Else
                Me.cmdSelect.Enabled = True
                Me.lblRecordCount.Text = "Record Count: " + DsProfileSelector1.Tables("Profile").Rows.Count.ToString
            End If

            Me.GetColumnsToDisplayInDatagrid()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#Region " Select Profiles "

    ''' <summary>
    ''' The Select button only delegates to SelectProfiles.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.SelectProfiles()
    End Sub

    ''' <summary>
    ''' Acts on the loaded profiles under a wait cursor, and stops with a message when the Profile
    ''' table is empty. When mbol_IsLookUpForm is False, the selection opens in a main profile
    ''' window. Otherwise the selected IDs are returned to the caller and DialogResult is set to OK,
    ''' which closes the form and returns OK if it was shown with ShowDialog.
    ''' </summary>
    Private Sub SelectProfiles()
        Me.Cursor = Cursors.WaitCursor
        If DsProfileSelector1.Tables("Profile").Rows.Count < 1 Then
            MessageBox.Show("Please select 1 or more Profiles", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            If DsProfileSelector1.Tables(0).Rows.Count < 1 Then
                MessageBox.Show("Please select a valid Profile", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'Is MainProfileForm already open?
            Dim main_profile_form_found As Boolean = False
            If Me.MdiParent IsNot Nothing Then
                For Each open_form As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                    If open_form.Name = "frmProfilesMain" Then
                        main_profile_form_found = True
                    End If
                Next
            End If

            If Me.mbol_IsLookUpForm = False Then 'mbol_IsLookUpForm must be false to open a Main profile form
                ' Reuse mode adds every selected ID to the existing main window, then shows that
                ' window once after all the adds.
                If Me.chkUseExistingWindow.Checked Then
                    Dim pm As New IG_Profile
                    Dim profile_ids As ArrayList = GetProifileIDs(DataGridHasSelectedRows)
                    For Each profile_id As String In profile_ids
                        ' The first ID is detected by comparing values. For IDs 12, 40 and 7 the
                        ' add flag is True, False, False. CInt throws if an ID string is not
                        ' numeric.
                        If profile_id = profile_ids(0).ToString Then 'First iteration so we need to set the addtolist parameter to true
                            pm.AddMultipleProfilesToProfileMainForm_Add(CInt(profile_id), True, -1)
                        Else
                            pm.AddMultipleProfilesToProfileMainForm_Add(CInt(profile_id), False, -1)
                        End If
                    Next
                    pm.AddMultipleProfilesToProfileMainFormShow(-1)

                Else
                    ' New-window mode passes the SQL text rather than IDs, so the new form can run
                    ' the same query. The form shares this form's MDI parent, opens maximized, and
                    ' starts on its first tab.
                    Dim frm As New frmProfilesMain
                    frm.MdiParent = Me.MdiParent
                    frm.WindowState = FormWindowState.Maximized

                    frm.txtSQLText.Text = Me.GetSQLToPassToMainProfileForm
                    frm.TabControl1.SelectedIndex = 0 'we want to have the first tab shown

                    frm.ShowInSelvaTix()
                End If

            Else
                'Return the profiles that the user has selected
                For Each dr As String In GetProifileIDs(DataGridHasSelectedRows)
                    ' In lookup mode each selected ID is converted with CInt and appended to
                    ' mary_ReturnProfileIDs for the calling form to read.
                    Me.mary_ReturnProfileIDs.Add(CInt(dr))
                Next


                'Make sure the user selected profiles get passed back to the Calling Form
                If Me.mstr_CallingFormsControlToPopulate <> "" Then
                    ' The calling form's control is filled only when a control name was supplied.
                    ' An empty name skips this step.
                    Me.PopulateCallingFormsListBox(Me.DataGridHasSelectedRows)
                End If

                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Dim str As String = ex.GetBaseException.ToString
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region


    ''' <summary>
    ''' Refills the affiliation list from one of two queries. The default returns every affiliation
    ''' code. CommitteeOnly returns each distinct code found in Committee. Both are sorted
    ''' ascending. SqlConnection1 is opened explicitly here, and the Finally block closes it if an
    ''' exception leaves it open.
    ''' </summary>
    Friend Sub GetAffCodeList(Optional ByVal CommitteeOnly As Boolean = False)
        Dim sdr As SqlDataReader
        Try
            Me.ddAffCodes.Items.Clear()
            If CommitteeOnly = False Then
                SqlCommand1.CommandText = "Select AffCode from Affiliation Order By AffCode ASC"
            Else
                SqlCommand1.CommandText = "Select Distinct AffCode from Committee Order By AffCode ASC"
            End If
            SqlConnection1.Open()
            sdr = SqlCommand1.ExecuteReader
            Do While sdr.Read
                Me.ddAffCodes.Items.Add(sdr("AffCode").ToString)
            Loop
            sdr.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the category table before filling it, so a refill replaces the rows instead of
    ''' appending duplicates. A data adapter opens and closes a closed connection by itself, and the
    ''' Finally block closes SqlConnection1 only if it is still open.
    ''' </summary>
    Friend Sub GetCategoryCodeList()
        Try
            DsCategoryAndSubCategory1.Tables("ListingCategory").Clear()
            daListingCategory.SelectCommand.CommandText = ("Select Category, CategoryID from ListingCategory Order By Category ASC ")
            daListingCategory.Fill(DsCategoryAndSubCategory1.Tables("ListingCategory"))


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same clear-then-fill pattern as the categories, here for sub-categories sorted by
    ''' name.
    ''' </summary>
    Friend Sub GetSubCategoryCodeList()
        Try
            DsCategoryAndSubCategory1.Tables("ListingSubCategory").Clear()
            daListingSubCategory.SelectCommand.CommandText = ("Select SubCategory, SubCategoryID from ListingSubCategory Order By SubCategory ASC ")
            daListingSubCategory.Fill(DsCategoryAndSubCategory1.Tables("ListingSubCategory"))

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the revenue pick list with a placeholder row (ItemNum 0, empty name) first, then
    ''' appends active items sorted by name. Index 0 therefore means "no item". For example, items
    ''' Dues and Events end up at indexes 1 and 2. The query runs through IG_Data, not
    ''' SqlConnection1.
    ''' </summary>
    Friend Sub GetRevenueItems()
        Dim data As IG_Data
        Try
            data = New IG_Data("")
            Me.DsRevenueItemPickList1.Clear()
            Dim dr As DataRow = Me.DsRevenueItemPickList1.Tables(0).NewRow()
            dr("ItemNum") = 0
            dr("ItemName") = ""
            Me.DsRevenueItemPickList1.Tables(0).Rows.Add(dr)

            data.GetDataAdapter("Select ItemNum, ItemName  from RevenueItems Where Inactive = 0 Order By ItemName ASC ", Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DsRevenueItemPickList1.Tables(0))

            data.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same placeholder pattern as the revenue items. UserNum 0 with an empty name
    ''' comes first, then active users sorted by username.
    ''' </summary>
    Friend Sub GetSoldByUsers()
        Try
            Me.DsUserPickList1.Clear()
            Dim dr As DataRow = Me.DsUserPickList1.Tables(0).NewRow()
            dr("UserNum") = 0
            dr("UserName") = ""
            Me.DsUserPickList1.Tables(0).Rows.Add(dr)

            daUserPickList.SelectCommand.CommandText = ("Select UserNum, UserName from Users Where Inactive = 0 Order By Username ASC ")
            daUserPickList.Fill(Me.DsUserPickList1)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current user's data views, treating a NULL Version as 1. DefaultView DESC puts the
    ''' default view first, and the grid columns are refreshed after the fill.
    ''' </summary>
    Friend Sub GetDataViews()
        Try
            DsDataView1.Clear()
            daDataView.SelectCommand.CommandText = "Select * From DataView Where ISNULL(Version, 1) = 1 AND UserNum = " + WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString + " Order By DefaultView DESC "
            daDataView.Fill(DsDataView1)
            Me.GetColumnsToDisplayInDatagrid()


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Gets profile types from the web API client and binds them to the checked list box, showing
    ''' Name and using Id as each item's value. Any failure is rethrown to the caller.
    ''' </summary>
    Private Sub GetProfileTypes()
        Try
            Dim _webAPIClient = New WebAPIClient()
            Dim _profileTypes As List(Of WC_ProfileType) = _webAPIClient.ProfileTypes.Get()

            chklstProfileTypes.DataSource = _profileTypes
            chklstProfileTypes.DisplayMember = "Name"
            chklstProfileTypes.ValueMember = "Id"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
