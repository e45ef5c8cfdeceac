' Sets up and drives the profile browser's results grid and search. SetupGridColumns points
' SqlConnection1 at the application's database and loads the grid settings into a field. It then
' sets each result column's visibility and caption from those settings.
' ActivateVersionSpecificFeatures hides menu items depending on the version, the license and a
' permission check. Search waits until loading has finished, commits any pending criteria edits,
' checks them, builds and runs the query, and then adjusts the columns and adds hyperlinks.
' Pressing Enter in the search box adds criteria but does not search.
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports ElsaRo
Imports BelreNo

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Copies each results column's visibility and caption from a Show flag and a FriendlyName pair
    ''' in the grid settings. Only the external ID column gets its caption from somewhere else. Some
    ''' columns are named differently from their settings: colASF uses ProfileName, colHomePhone
    ''' uses HomeTollFreePhone, colCellPhone uses MobilePhone, and colNumberOfUnits uses Units. To
    ''' find the right setting for a column, match it by this code rather than by its name.
    ''' </summary>
    Private Sub SetupGridColumns()

        ' Points the form's connection at the same database as the running application instance,
        ' so queries built later go to the database the user is logged into.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim _settingClient As New SyvaLio.ConfigSettings.WC_ConfigSettingClient

        ' The settings are kept in a field rather than a local variable, so they remain on the
        ' form after this method returns. Every assignment below reads from this single fetched
        ' object, so the column settings cannot change partway through.
        mobj_ProfileSelectorGridSettings = _settingClient.GetProfileSelectorResultsGridSettings


        ' colASF is driven by the ProfileName settings, which does not match the column's name.
        colASF.Visible = mobj_ProfileSelectorGridSettings.ShowProfileName
        colASF.Title = mobj_ProfileSelectorGridSettings.ProfileNameFriendlyName

        colProfileId.Visible = mobj_ProfileSelectorGridSettings.ShowProfileID
        colProfileId.Title = mobj_ProfileSelectorGridSettings.ProfileIDFriendlyName

        colOrgInd.Visible = mobj_ProfileSelectorGridSettings.ShowOrgIndicator
        colOrgInd.Title = mobj_ProfileSelectorGridSettings.OrgIndicatorFriendlyName

        colMember.Visible = mobj_ProfileSelectorGridSettings.ShowMember
        colMember.Title = mobj_ProfileSelectorGridSettings.MemberFriendlyName

        colCustStatus.Visible = mobj_ProfileSelectorGridSettings.ShowProfileStatus
        colCustStatus.Title = mobj_ProfileSelectorGridSettings.ProfileStatusFriendlyName

        colAssignedTo.Visible = mobj_ProfileSelectorGridSettings.ShowAssignedTo
        colAssignedTo.Title = mobj_ProfileSelectorGridSettings.AssignedToFriendlyName

        colSoldBy.Visible = mobj_ProfileSelectorGridSettings.ShowSoldBy
        colSoldBy.Title = mobj_ProfileSelectorGridSettings.SoldByFriendlyName

        colProspect.Visible = mobj_ProfileSelectorGridSettings.ShowProspect
        colProspect.Title = mobj_ProfileSelectorGridSettings.ProspectFriendlyName

        colPrefix.Visible = mobj_ProfileSelectorGridSettings.ShowPrefix
        colPrefix.Title = mobj_ProfileSelectorGridSettings.PrefixFriendlyName

        colFirstName.Visible = mobj_ProfileSelectorGridSettings.ShowFirstName
        colFirstName.Title = mobj_ProfileSelectorGridSettings.FirstNameFriendlyName

        colMi.Visible = mobj_ProfileSelectorGridSettings.ShowMI
        colMi.Title = mobj_ProfileSelectorGridSettings.MIFriendlyName

        colLastName.Visible = mobj_ProfileSelectorGridSettings.ShowLastName
        colLastName.Title = mobj_ProfileSelectorGridSettings.LastNameFriendlyName

        colSuffix.Visible = mobj_ProfileSelectorGridSettings.ShowSuffix
        colSuffix.Title = mobj_ProfileSelectorGridSettings.SuffixFriendlyName

        colTitle.Visible = mobj_ProfileSelectorGridSettings.ShowTitle
        colTitle.Title = mobj_ProfileSelectorGridSettings.TitleFriendlyName

        colReportName.Visible = mobj_ProfileSelectorGridSettings.ShowReportName
        colReportName.Title = mobj_ProfileSelectorGridSettings.ReportNameFriendlyName

        colWorkPhone.Visible = mobj_ProfileSelectorGridSettings.ShowWorkPhone
        colWorkPhone.Title = mobj_ProfileSelectorGridSettings.WorkPhoneFriendlyName

        ' The home phone column is driven by the HomeTollFreePhone settings, so its caption and
        ' visibility follow that setting pair.
        colHomePhone.Visible = mobj_ProfileSelectorGridSettings.ShowHomeTollFreePhone
        colHomePhone.Title = mobj_ProfileSelectorGridSettings.HomeTollFreePhoneFriendlyName

        ' The cell phone column reads the MobilePhone settings.
        colCellPhone.Visible = mobj_ProfileSelectorGridSettings.ShowMobilePhone
        colCellPhone.Title = mobj_ProfileSelectorGridSettings.MobilePhoneFriendlyName

        colEmail.Visible = mobj_ProfileSelectorGridSettings.ShowEmail
        colEmail.Title = mobj_ProfileSelectorGridSettings.EmailFriendlyName

        colFax.Visible = mobj_ProfileSelectorGridSettings.ShowFax
        colFax.Title = mobj_ProfileSelectorGridSettings.FaxFriendlyName

        colAddress1.Visible = mobj_ProfileSelectorGridSettings.ShowAddress1
        colAddress1.Title = mobj_ProfileSelectorGridSettings.Address1FriendlyName

        colAddress2.Visible = mobj_ProfileSelectorGridSettings.ShowAddress2
        colAddress2.Title = mobj_ProfileSelectorGridSettings.Address2FriendlyName

        colCity.Visible = mobj_ProfileSelectorGridSettings.ShowCity
        colCity.Title = mobj_ProfileSelectorGridSettings.CityFriendlyName

        colState.Visible = mobj_ProfileSelectorGridSettings.ShowStateProv
        colState.Title = mobj_ProfileSelectorGridSettings.StateProvFriendlyName

        colZip.Visible = mobj_ProfileSelectorGridSettings.ShowZipPostalCode
        colZip.Title = mobj_ProfileSelectorGridSettings.ZipPostalCodeFriendlyName

        colWebsite.Visible = mobj_ProfileSelectorGridSettings.ShowWebsite
        colWebsite.Title = mobj_ProfileSelectorGridSettings.WebsiteFriendlyName

        colEmployeesFT.Visible = mobj_ProfileSelectorGridSettings.ShowEmployeesFT
        colEmployeesFT.Title = mobj_ProfileSelectorGridSettings.EmployeesFTFriendlyName

        colEmployeesPT.Visible = mobj_ProfileSelectorGridSettings.ShowEmployeesPT
        colEmployeesPT.Title = mobj_ProfileSelectorGridSettings.EmployeesPTFriendlyName

        colSalFormal.Visible = mobj_ProfileSelectorGridSettings.ShowSalFormal
        colSalFormal.Title = mobj_ProfileSelectorGridSettings.SalFormalFriendlyName

        colSalInformal.Visible = mobj_ProfileSelectorGridSettings.ShowSalInformal
        colSalInformal.Title = mobj_ProfileSelectorGridSettings.SalInformalFriendlyName

        colSalMailLabel.Visible = mobj_ProfileSelectorGridSettings.ShowSalMailLabel
        colSalMailLabel.Title = mobj_ProfileSelectorGridSettings.SalMailLabelFriendlyName

        colSal4.Visible = mobj_ProfileSelectorGridSettings.ShowSal4
        colSal4.Title = mobj_ProfileSelectorGridSettings.Sal4FriendlyName

        colSal5.Visible = mobj_ProfileSelectorGridSettings.ShowSal5
        colSal5.Title = mobj_ProfileSelectorGridSettings.Sal5FriendlyName

        colSal6.Visible = mobj_ProfileSelectorGridSettings.ShowSal6
        colSal6.Title = mobj_ProfileSelectorGridSettings.Sal6FriendlyName

        colInactive.Visible = mobj_ProfileSelectorGridSettings.ShowInactive
        colInactive.Title = mobj_ProfileSelectorGridSettings.InactiveFriendlyName

        colCustomers.Visible = mobj_ProfileSelectorGridSettings.ShowCustomers
        colCustomers.Title = mobj_ProfileSelectorGridSettings.CustomersFriendlyName

        ' Every colMainContact column reads the matching MainProfile setting pair. For example,
        ' colMainContactName reads ShowMainProfileName and MainProfileNameFriendlyName.
        colMainContactName.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileName
        colMainContactName.Title = mobj_ProfileSelectorGridSettings.MainProfileNameFriendlyName

        colMainContactWorkPhone.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileWorkPhone
        colMainContactWorkPhone.Title = mobj_ProfileSelectorGridSettings.MainProfileWorkPhoneFriendlyName

        colMainContactHomePhone.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileHomePhone
        colMainContactHomePhone.Title = mobj_ProfileSelectorGridSettings.MainProfileHomePhoneFriendlyName

        colMainContactEmail.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileEmail
        colMainContactEmail.Title = mobj_ProfileSelectorGridSettings.MainProfileEmailFriendlyName

        colNextContactDate.Visible = mobj_ProfileSelectorGridSettings.ShowNextContactDate
        colNextContactDate.Title = mobj_ProfileSelectorGridSettings.NextContactDateFriendlyName

        colMainContactPrefix.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfilePrefix
        colMainContactPrefix.Title = mobj_ProfileSelectorGridSettings.MainProfilePrefixFriendlyName

        colMainContactFirstName.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileFirstName
        colMainContactFirstName.Title = mobj_ProfileSelectorGridSettings.MainProfileFirstNameFriendlyName

        colMainContactMI.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileMI
        colMainContactMI.Title = mobj_ProfileSelectorGridSettings.MainProfileMIFriendlyName

        colMainContactLastName.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileLastName
        colMainContactLastName.Title = mobj_ProfileSelectorGridSettings.MainProfileLastNameFriendlyName

        colMainContactSuffix.Visible = mobj_ProfileSelectorGridSettings.ShowMainProfileSuffix
        colMainContactSuffix.Title = mobj_ProfileSelectorGridSettings.MainProfileSuffixFriendlyName

        colAnnualDues.Visible = mobj_ProfileSelectorGridSettings.ShowAnnualDues
        colAnnualDues.Title = mobj_ProfileSelectorGridSettings.AnnualDuesFriendlyName

        colMembershipLevelName.Visible = mobj_ProfileSelectorGridSettings.ShowMembershipLevel
        colMembershipLevelName.Title = mobj_ProfileSelectorGridSettings.MembershipLevelFriendlyName

        colMemberSince.Visible = mobj_ProfileSelectorGridSettings.ShowMemberSince
        colMemberSince.Title = mobj_ProfileSelectorGridSettings.MemberSinceFriendlyName

        colExt.Visible = mobj_ProfileSelectorGridSettings.ShowExt
        colExt.Title = mobj_ProfileSelectorGridSettings.ExtFriendlyName

        ' The units column reads the Units settings, not a NumberOfUnits pair.
        colNumberOfUnits.Visible = mobj_ProfileSelectorGridSettings.ShowUnits
        colNumberOfUnits.Title = mobj_ProfileSelectorGridSettings.UnitsFriendlyName

        colProfileType.Visible = mobj_ProfileSelectorGridSettings.ShowProfileType
        colProfileType.Title = mobj_ProfileSelectorGridSettings.ProfileTypeFriendlyName

        colManagementCompany.Visible = mobj_ProfileSelectorGridSettings.ShowManagementCompany
        colManagementCompany.Title = mobj_ProfileSelectorGridSettings.ManagementCompanyFriendlyName

        colOwner.Visible = mobj_ProfileSelectorGridSettings.ShowOwner
        colOwner.Title = mobj_ProfileSelectorGridSettings.OwnerFriendlyName

        colRole.Visible = mobj_ProfileSelectorGridSettings.ShowRole
        colRole.Title = mobj_ProfileSelectorGridSettings.RoleFriendlyName

        colPrimaryCategory.Visible = mobj_ProfileSelectorGridSettings.ShowPrimaryCategory
        colPrimaryCategory.Title = mobj_ProfileSelectorGridSettings.PrimaryCategoryFriendlyName

        colListingLevel.Visible = mobj_ProfileSelectorGridSettings.ShowListingLevel
        colListingLevel.Title = mobj_ProfileSelectorGridSettings.ListingLevelFriendlyName

        colDetailListingLevel.Visible = mobj_ProfileSelectorGridSettings.ShowDetailListingLevel
        colDetailListingLevel.Title = mobj_ProfileSelectorGridSettings.DetailListingLevelFriendlyName

        ' Only visibility comes from the grid settings here. The caption has its own source, set
        ' below.
        colExternalID.Visible = mobj_ProfileSelectorGridSettings.ShowExternalID

        ' The caption comes from the Profiles configuration value "ProfileExternalIdName" and is
        ' fetched only when the column is shown. When the column is hidden, it keeps whatever
        ' title it already had.
        If mobj_ProfileSelectorGridSettings.ShowExternalID Then
            Dim s As New WC_ConfigSettingManager
            colExternalID.Title = CStr(s.GetConfigSettingValue(WelviNo.WC_ConfigSetting.SettingGroupEnum.Profiles, "", "", "ProfileExternalIdName"))
        End If


        colGender.Visible = mobj_ProfileSelectorGridSettings.ShowGender
        colGender.Title = mobj_ProfileSelectorGridSettings.GenderFriendlyName

        colPreferredPaymentMethod.Visible = mobj_ProfileSelectorGridSettings.ShowPreferredPaymentMethod
        colPreferredPaymentMethod.Title = mobj_ProfileSelectorGridSettings.PreferredPaymentMethodFriendlyName

        colPreferredBillingMethod.Visible = mobj_ProfileSelectorGridSettings.ShowPreferredBillingMethod
        colPreferredBillingMethod.Title = mobj_ProfileSelectorGridSettings.PreferredBillingMethodFriendlyName

        colRelatedOrganization.Visible = mobj_ProfileSelectorGridSettings.ShowRelatedOrganization
        colRelatedOrganization.Title = mobj_ProfileSelectorGridSettings.RelatedOrganizationFriendlyName


        colReceivesCommunication.Visible = mobj_ProfileSelectorGridSettings.ShowReceivesCommunication
        colReceivesCommunication.Title = mobj_ProfileSelectorGridSettings.ReceivesCommunicationFriendlyName

        colNonDuesBillings.Visible = mobj_ProfileSelectorGridSettings.ShowNonDuesBillings
        colNonDuesBillings.Title = mobj_ProfileSelectorGridSettings.NonDuesBillingsFriendlyName


        colDuesDatePaid.Visible = mobj_ProfileSelectorGridSettings.ShowDuesDatePaid
        colDuesDatePaid.Title = mobj_ProfileSelectorGridSettings.DuesDatePaidFriendlyName

        colDuesAnchorMonth.Visible = mobj_ProfileSelectorGridSettings.ShowDuesAnchorMonth
        colDuesAnchorMonth.Title = mobj_ProfileSelectorGridSettings.DuesAnchorMonthFriendlyName

        colSumofAmountDue.Visible = mobj_ProfileSelectorGridSettings.ShowSumofAmountDue
        colSumofAmountDue.Title = mobj_ProfileSelectorGridSettings.SumofAmountDueFriendlyName

        colLastEventAttended.Visible = mobj_ProfileSelectorGridSettings.ShowLastEventAttended
        colLastEventAttended.Title = mobj_ProfileSelectorGridSettings.LastEventAttendedFriendlyName

        colLastEventSignedUpfor.Visible = mobj_ProfileSelectorGridSettings.ShowLastEventSignedUpfor
        colLastEventSignedUpfor.Title = mobj_ProfileSelectorGridSettings.LastEventSignedUpforFriendlyName

        colEventsPast12Months.Visible = mobj_ProfileSelectorGridSettings.ShowEventsPast12Months
        colEventsPast12Months.Title = mobj_ProfileSelectorGridSettings.EventsPast12MonthsFriendlyName

        colReferralsPast12Months.Visible = mobj_ProfileSelectorGridSettings.ShowReferralsPast12Months
        colReferralsPast12Months.Title = mobj_ProfileSelectorGridSettings.ReferralsPast12MonthsFriendlyName

        colLastLoginDate.Visible = mobj_ProfileSelectorGridSettings.ShowLastLoginDate
        colLastLoginDate.Title = mobj_ProfileSelectorGridSettings.LastLoginDateFriendlyName

        colLastContactDate.Visible = mobj_ProfileSelectorGridSettings.ShowLastContactDate
        colLastContactDate.Title = mobj_ProfileSelectorGridSettings.LastContactDateFriendlyName

        colLastContactType.Visible = mobj_ProfileSelectorGridSettings.ShowLastContactType
        colLastContactType.Title = mobj_ProfileSelectorGridSettings.LastContactTypeFriendlyName

        colContactsPast12Months.Visible = mobj_ProfileSelectorGridSettings.ShowContactsPast12Months
        colContactsPast12Months.Title = mobj_ProfileSelectorGridSettings.ContactsPast12MonthsFriendlyName

        colCounty.Visible = mobj_ProfileSelectorGridSettings.ShowCounty
        colCounty.Title = mobj_ProfileSelectorGridSettings.CountyFriendlyName

        colCountry.Visible = mobj_ProfileSelectorGridSettings.ShowCountry
        colCountry.Title = mobj_ProfileSelectorGridSettings.CountryFriendlyName

    End Sub

    ''' <summary>
    ''' Hides menu items that do not apply to the current installation. Four items are hidden for
    ''' the standard version or when the license includes SyvaTixCore. Two more are hidden when
    ''' mass-assigning membership levels to profiles is not permitted. Any exception is rethrown to
    ''' the caller instead of being handled here.
    ''' </summary>
    Private Sub ActivateVersionSpecificFeatures()

        Try

            Dim oIgVersion As New IG_Version
            ' VB's Or does not short-circuit, so the license manager is queried even when the
            ' version check alone already returns True. The four items are hidden if either side
            ' is True.
            If IG_Version.IsStandardVersion() Or WC_WindowsFormApplication.GetProductLicenseManager().HasSyvaTixCore = True Then
                MenuItem19.Visible = False
                MenuItem14.Visible = False
                MenuItem15.Visible = False
                MenuItem18.Visible = False
            End If


            ' This permission check is separate from the version check, so these two items can be
            ' hidden even when the four above stay visible.
            If Not WC_WindowsFormApplication.GetWPFCommandObject().MembershipLevel_CanMassAssignMembershipLevelToProfiles Then
                MenuItem22.Visible = False
                MenuItem21.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

#Region "Search Methods"

    ''' <summary>
    ''' Calls Search with no arguments, so recordsToSelect and aryProfileIDs are both Nothing. The
    ''' empty-criteria check in Search therefore does not apply to this button.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Search()
    End Sub

    ''' <summary>
    ''' Runs a profile search. If the form has not finished loading, it only sets _searchOnLoad and
    ''' returns. The recordsToSelect and aryProfileIDs passed to that call are not saved anywhere.
    ''' </summary>
    Public Sub Search(Optional ByVal recordsToSelect As Integer? = Nothing, Optional ByVal aryProfileIDs As ArrayList = Nothing)
        If _loadComplete = False Then
            _searchOnLoad = True
        Else
            Try

                ' The new DataRow only declares the loop variable, and each iteration replaces it.
                ' Calling EndEdit on every row commits values that are still being typed, so the
                ' where clause and query built below include them.
                Dim cel As Xceed.Grid.DataRow = New Xceed.Grid.DataRow
                For Each cel In dgProfileCriteria.DataRows
                    cel.EndEdit()
                Next

                ' dgCapWizCriteria is checked for Nothing because this grid may not be present.
                ' When it is present, its rows are committed the same way.
                If dgCapWizCriteria IsNot Nothing Then
                    For Each cel In dgCapWizCriteria.DataRows
                        cel.EndEdit()
                    Next
                End If
                Me.Cursor = Cursors.WaitCursor

                ' recordsToSelect is a nullable Integer. When it is Nothing, "recordsToSelect > 0"
                ' gives Nothing, and If treats the result as false, so the check is skipped. With
                ' Search(50), an empty where clause and no rows in DsProfileLookup1's first table,
                ' the message is shown and the search stops. Exit Sub inside the Try still runs
                ' the Finally block.
                If recordsToSelect > 0 AndAlso GetWhereClause(Nothing) = "" AndAlso DsProfileLookup1.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' The SQL is built from the optional profile ID list and record count, and
                ' GetProfiles runs it. The column layout and hyperlink steps below run afterwards,
                ' so they act on the freshly loaded results.
                Dim strquery As String = GetProfileSQLText(aryProfileIDs, recordsToSelect)
                GetProfiles(strquery)

                ' After a successful search, focus moves to the select button, so the user can
                ' move from the results straight to selecting.
                Me.cmdSelect.Focus()

                ' Runs after the data is loaded, so the displayed columns are set against the
                ' current result set rather than the previous one.
                GetColumnsToDisplayInDatagrid()


                Dim oIG_DataGridUtilities As New IG_DataGridUtilities

                ' Adds email and URL hyperlinks to dgProfiles. It must come after the grid is
                ' filled so the new rows get links.
                oIG_DataGridUtilities.AddEmailAndURLHyperlinks(Me.dgProfiles, Me)


            Catch ex As Exception

                ' Records the failure with the user, database, form name, stack trace and any
                ' inner exception, then shows the message. The exception is not rethrown, so
                ' callers of Search never see that it failed.
                Dim oErr As New IG_Error
                ' The error time is stored as a string formatted from local time, not as a date
                ' value.
                oErr.ErrorDate = Date.Now.ToString()
                oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                oErr.StackTrace = ex.StackTrace
                oErr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    oErr.InnerException = ex.InnerException.ToString
                End If
                oErr.FormName = Me.Name

                oErr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                ' Restores the normal cursor on every path out of the Try, including the early
                ' exit for missing criteria and any error.
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

#End Region

#Region "Form Load / Unload"
    ''' <summary>
    ''' Enter in the search box adds the typed text as general profile criteria. It does not run a
    ''' search; that happens only when Search is called, for example from the preview button.
    ''' </summary>
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSearch.KeyPress

        ' ChrW(Keys.Enter) is the carriage return character. Setting Handled stops the text box
        ' from processing the key any further.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            AddGeneralProfileCriteria()
        End If
    End Sub

    ''' <summary>
    ''' Each time the form is activated, including when the user returns from another window, focus
    ''' goes back to the search box so the user can type right away.
    ''' </summary>
    Private Sub Form_Activate(sender As Object, e As EventArgs) Handles Me.Activated
        txtSearch.Focus()
    End Sub
#End Region

End Class
