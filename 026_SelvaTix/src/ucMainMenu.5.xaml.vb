' Handles the clicks of the main menu's items. Each handler takes one of a few routes: it opens a
' new Windows Forms screen as a workspace tab, opens a settings page as a workspace web tab, runs
' a named report file through WC_WPFApplicationHelper.GetReport, or hands off to a shared
' WC_WPFCommands action. Web settings tabs build their address from
' mobj_URLs.GetWCPagesV12FolderPath_Secure plus a fixed page and query, then lowercase the whole
' string. A few handlers change data in bulk, such as assigning portal logins or rewriting
' encrypted profile IDs. Those ask a Yes/No question first and hold a wait cursor while they run.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Telerik.Windows.Controls
Imports Belbenix
Imports BelreNo
Imports TeltaTia
Imports Belbenix_Server
Imports ElsaRo
Imports SyvaLio
Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl

#Region " Properties "

#End Region

#Region " Event Links "

#Region " Form / Menu Events "

#End Region

#Region " Toolstrip Events "

#Region " Admin Tab "


    ''' <summary>
    ''' Asks for confirmation, then has a new IG_Profile assign portal logins to the profiles that
    ''' lack one. The wait cursor is set before the question is shown, so it is already active while
    ''' the prompt is open.
    ''' </summary>
    Private Sub CreatePortalLoginsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreatePortalLoginsToolStripMenuItem.Click

        Me.Cursor = Cursors.Wait

        ' Base question text; the next step may extend it, so it is kept in a variable rather than
        ' passed inline.
        Dim message As String = "Are you sure you want to assign logins to all Profiles without one?"

        ' The note is added only while a Windows Forms child named "frmProfilesMain" is open. With
        ' it open, the prompt is the question, two line breaks, then the note; otherwise it is the
        ' question alone.
        If WC_WPFApplicationHelper.GetWindowsFormChild("frmProfilesMain") IsNot Nothing Then
            message = message & vbNewLine & vbNewLine & "Note: it is recommended that you close the Profile Browser window before creating portal logins."
        End If

        ' Only an explicit Yes goes on to the bulk assignment; any other answer skips straight to
        ' restoring the cursor.
        If WC_WPFDisplayMessage.DisplayYesNoQuestion(message, Nothing) = Windows.MessageBoxResult.Yes Then
            Dim objProfile As IG_Profile

            objProfile = New IG_Profile

            ' Whatever string AssignPortalLoginsToAllProfilesWithoutOne returns is shown as the
            ' body of a Windows Forms information box, so that method's return text is the only
            ' result the user sees.
            Windows.Forms.MessageBox.Show(objProfile.AssignPortalLoginsToAllProfilesWithoutOne(),
                        "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

        End If

        ' Runs on both the Yes and the No path, so the cursor goes back to the arrow either way.
        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Opens a fresh frmMailMerge as a workspace tab. The False and two empty strings are the same
    ''' arguments every form-opening handler in this class passes to AddWorkspaceTab.
    ''' </summary>
    Private Sub MailMergeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailMergeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmMailMerge, False, "", "")

    End Sub

    Private Sub UpdateMailMergeTemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUpdateMailMergeTemplatesToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Passes the work to the shared command object, so this menu item behaves the same as any
    ''' other caller of that command.
    ''' </summary>
    Private Sub AssociationInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAssociationInfoToolStripMenuItem.Click

        WC_WPFCommands.AssociationInfo_ViewAssociationInfo()

    End Sub

    ''' <summary>
    ''' Same hand-off pattern; user management is opened through WC_WPFCommands rather than by
    ''' creating a form here.
    ''' </summary>
    Private Sub ManageUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuManageUsersToolStripMenuItem.Click

        WC_WPFCommands.Users_ManageUsers()

    End Sub

    Private Sub UserRolesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUserRolesToolStripMenuItem.Click

        ' A new frmUserRoleQuickTasks instance is created on each click before it is added as a
        ' tab.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmUserRoleQuickTasks(), False, "", "")

    End Sub

    Private Sub UserDashboardReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUserDashboardReportsToolStripMenuItem.Click

        ' Opens the dashboard reports form as a new workspace tab.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmDashboardReports, False, "", "")

    End Sub

#End Region

#Region " Setup Tab "

#Region " Selection Code Setup Tab "

    ''' <summary>
    ''' The profile status item opens frmMemberTypeCodes, so changes to profile status setup belong
    ''' in that form.
    ''' </summary>
    Private Sub ProfileStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileStatusToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmMemberTypeCodes(), False, "", "")

    End Sub

    ''' <summary>
    ''' Each selection-code item below follows one pattern: build a new code form and add it as a
    ''' workspace tab with the shared AddWorkspaceTab arguments.
    ''' </summary>
    Private Sub AffiliationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAffiliationsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAffCodes, False, "", "")

    End Sub

    ''' <summary>
    ''' Affiliation types, opened as their own tab, separate from the affiliation codes above.
    ''' </summary>
    Private Sub AffiliationTypesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuAffiliationTypesToolStripMenuItem1.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAffCodeTypes, False, "", "")

    End Sub

    Private Sub RelationTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRelationTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmRelationTypeCodes, False, "", "")

    End Sub

    Private Sub PhoneTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPhoneTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPhoneTypeCodes, False, "", "")

    End Sub

    Private Sub AddressTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAddressTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAddressTypeCodes, False, "", "")

    End Sub

    Private Sub EmailTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEmailTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEmailTypeCodes, False, "", "")

    End Sub

    ''' <summary>
    ''' The member source item opens frmMemberSourceCodes.
    ''' </summary>
    Private Sub MemberSourceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberSourceToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmMemberSourceCodes, False, "", "")

    End Sub

    Private Sub ReferralTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReferralTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmReferralTypeCodes, False, "", "")

    End Sub

    Private Sub CategoryCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCategoryCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCategoryCodes, False, "", "")

    End Sub

    Private Sub MemberActivityCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberActivityCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmActivityTypeCodes, False, "", "")

    End Sub

    Private Sub CommitteeTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommitteeTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCommitteeTypeCodes, False, "", "")

    End Sub

    Private Sub ContactTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuContactTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmContactTypeCodes, False, "", "")

    End Sub

    Private Sub TaskTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTaskTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmTaskTypeCodes, False, "", "")

    End Sub

    Private Sub ProjectTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectTypeCodes, False, "", "")

    End Sub

    Private Sub EventTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEventTypeCodes, False, "", "")

    End Sub

    ''' <summary>
    ''' The revenue items item opens frmRevenueItemCodes; the optional revenue items further down
    ''' use a different form.
    ''' </summary>
    Private Sub RevenueItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRevenueItemsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmRevenueItemCodes, False, "", "")

    End Sub

    Private Sub PaymentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPaymentTypeCodes, False, "", "")

    End Sub

    Private Sub AdjustmentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdjustmentTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdjustmentTypeCodes, False, "", "")

    End Sub

    Private Sub PaymentSourcesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentSourcesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPaymentSourceCodes, False, "", "")

    End Sub

    Private Sub AccountCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccountCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAccountCodes, False, "", "")

    End Sub

    Private Sub PledgeCampaignTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPledgeCampaignTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPledgeCampaignTypeCodes, False, "", "")

    End Sub

    Private Sub PledgeLevelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPledgeLevelsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPledgeLevelCodes, False, "", "")

    End Sub

    ''' <summary>
    ''' Optional revenue items use frmRevenueItemsOptionalCodes.
    ''' </summary>
    Private Sub OptionalRevenueItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOptionalRevenueItemsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmRevenueItemsOptionalCodes, False, "", "")

    End Sub

    Private Sub ArticleTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuArticleTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmArticleTypeCodes, False, "", "")

    End Sub

    ''' <summary>
    ''' The source, lost reason and probability items all open sales opportunity code forms.
    ''' </summary>
    Private Sub SourceCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSourceCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSalesOpportunitySourceCodes, False, "", "")

    End Sub

    Private Sub LostReasonCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuLostReasonCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSalesOpportunityLostReasonCodes, False, "", "")

    End Sub

    Private Sub ProbabilityCodesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProbabilityCodesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSalesOpportunityProbabilityCodes, False, "", "")

    End Sub

#End Region

#Region " Custom Fields Setup Tab "

    ''' <summary>
    ''' The new custom field item opens the insert form; modifying existing fields uses
    ''' frmCustomFieldsMain.
    ''' </summary>
    Private Sub NewCustomFieldToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewCustomFieldToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCustomFieldInsert, False, "", "")

    End Sub

    Private Sub ModifyCustomFieldsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuModifyCustomFieldsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCustomFieldsMain, False, "", "")

    End Sub

#End Region

#Region " Application Settings Tab "

    ''' <summary>
    ''' Opens the application settings form as a workspace tab.
    ''' </summary>
    Private Sub ApplicationSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuApplicationSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSettings, False, "", "")

    End Sub

    Private Sub WebPreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebPreferencesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebPreferences, False, "", "")

    End Sub

    ''' <summary>
    ''' The four online directory handlers share the Edit_Public.aspx settings page with
    ''' module=belbenixlocal and differ only in settinggroup. Only this search variant adds
    ''' clientdisplay=true. ToLower is applied to the whole string, so the base folder path is
    ''' lowercased too; for example, settinggroup=listingsearch stays as it is, while any uppercase
    ''' in the folder path does not.
    ''' </summary>
    Private Sub BelbeNixLocalSearchSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixLocalSearchSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?module=belbenixlocal&settinggroup=listingsearch&clientdisplay=true").ToLower, "Online Directory Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page and module as the search settings, with settinggroup=listingcategories and no
    ''' clientdisplay flag.
    ''' </summary>
    Private Sub BelbeNixLocalCategoriesSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixLocalCategoriesSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?module=belbenixlocal&settinggroup=listingcategories").ToLower, "Online Directory Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page and module, with settinggroup=listingresults.
    ''' </summary>
    Private Sub BelbeNixLocalResultsSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixLocalResultsSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?module=belbenixlocal&settinggroup=listingresults").ToLower, "Online Directory Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page and module, with settinggroup=listingdetails. All four tabs share the title
    ''' "Online Directory Settings".
    ''' </summary>
    Private Sub BelbeNixLocalDetailsSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixLocalDetailsSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?module=belbenixlocal&settinggroup=listingdetails").ToLower, "Online Directory Settings", False, True)

    End Sub


    ''' <summary>
    ''' Uses AddWorkspaceWebTab with six arguments instead of AddWorkspaceWebClientTab. The query
    ''' carries only a settinggroup, with no module or ClientDisplay flag.
    ''' </summary>
    Private Sub iPadAppSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuiPadSettingsToolStripMenuItem.Click


        WC_WPFApplicationHelper.AddWorkspaceWebTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?settinggroup=ipad").ToLower, "iPad App Settings", False, False, False, True)

    End Sub


    ''' <summary>
    ''' Because of the ToLower call, the settinggroup value WebsiteDefaults reaches the page as
    ''' websitedefaults.
    ''' </summary>
    Private Sub WebsiteTemplateSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebsiteTemplateSettingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceWebTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?settinggroup=WebsiteDefaults").ToLower, "Website Template Settings", False, False, False, True)


    End Sub

    ''' <summary>
    ''' This handler and the ones after it take WPF RoutedEventArgs. Each adds ClientDisplay=true,
    ''' which ToLower turns into clientdisplay=true, and each opens through AddWorkspaceWebClientTab
    ''' with its own tab title.
    ''' </summary>
    Private Sub mnuConfigurationSettingsEventRegistration_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuConfigurationSettingsEventRegistration.Click

        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=eventregistration").ToLower, "Event Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page, with settinggroup=referralreporting.
    ''' </summary>
    Private Sub mnuConfigurationSettingsReferralReport_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuConfigurationSettingsReferralReport.Click


        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=referralreporting").ToLower, "Referral Report Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page, with settinggroup=profileportal.
    ''' </summary>
    Private Sub mnuConfigurationSettingsProfilePortal_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuConfigurationSettingsProfilePortal.Click


        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=profileportal").ToLower, "Profile Portal Settings", False, True)

    End Sub

    ''' <summary>
    ''' Same page, with settinggroup=profileupdateform.
    ''' </summary>
    Private Sub mnuConfigurationSettingsProfileUpdateForm_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuConfigurationSettingsProfileUpdateForm.Click


        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=profileupdateform").ToLower, "Profile Update Form Settings", False, True)

    End Sub

    ''' <summary>
    ''' Batch drop configuration is opened through a shared command, not through a settings URL.
    ''' </summary>
    Private Sub mnuBatchDropSettingsToolStripMenuItem_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuBatchDropSettingsToolStripMenuItem.Click


        WC_WPFCommands.DropMember_ViewConfiguration()

    End Sub

    ''' <summary>
    ''' Drop action settings use the companion shared command.
    ''' </summary>
    Private Sub mnuDropActionSettingsToolStripMenuItem_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuDropActionSettingsToolStripMenuItem.Click


        WC_WPFCommands.DropMember_ViewActionSettings()

    End Sub

    ''' <summary>
    ''' Same settings page pattern, with settinggroup=bigcommerce.
    ''' </summary>
    Private Sub mnuConfigurationSettingsBigcommerceIntegration_Click(sender As Object, e As Windows.RoutedEventArgs) Handles mnuConfigurationSettingsBigcommerceIntegration.Click


        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=bigcommerce").ToLower, "Bigcommerce Integration Settings", False, True)

    End Sub

#End Region

#Region " Utilities Setup Tab "

    ''' <summary>
    ''' The download core data item opens frmBackUp.
    ''' </summary>
    Private Sub DownloadCoreDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDownloadCoreDataToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmBackUp, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens frmEncryption as a workspace tab.
    ''' </summary>
    Private Sub EncryptionToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEncryptionToolToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEncryption, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens frmConnections as a workspace tab.
    ''' </summary>
    Private Sub ConnectionManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuConnectionManagerToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmConnections, False, "", "")

    End Sub

    ''' <summary>
    ''' One of two Excel import entries; this one opens frmExcelImport as a tab.
    ''' </summary>
    Private Sub ImportProfileDataFromExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuImportProfileDataFromExcelToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmExcelImport, False, "", "")

    End Sub

    ''' <summary>
    ''' The second Excel import entry goes through the shared Excel_ImportTool command instead of a
    ''' form created here.
    ''' </summary>
    Private Sub ImportProfileDataFromExcelToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles mnuImportProfileDataFromExcelToolStripMenuItem2.Click

        WC_WPFCommands.Excel_ImportTool()

    End Sub

    Private Sub BustOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBustOutToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Shows both quick report paths for the form in the selected workspace tab in one information
    ''' box. The first path is computed with the current WC_Username and the second without it. The
    ''' text is laid out as a label line, the user path, a blank line, a second label line, then the
    ''' general path.
    ''' </summary>
    Private Sub GetQuickReportNameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGetQuickReportNameToolStripMenuItem.Click

        Dim objQuickReports As IG_QuickReports

        objQuickReports = New IG_QuickReports

        WC_WPFDisplayMessage.DisplayInformationMessage("User Specific Quick Report Name:" & vbNewLine & objQuickReports.GetQuickReportPathWithUserName(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm, WC_ApplicationManager.ApplicationInstance.WC_Username) & vbNewLine & vbNewLine & "General Quick Report Name:" & vbNewLine & objQuickReports.GetQuickReportPathNoUserName(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm), "Quick Report Filename")

    End Sub

    ''' <summary>
    ''' Opens the quick report for the selected workspace form and the current user. The wait cursor
    ''' covers only the OpenQuickReport call.
    ''' </summary>
    Private Sub OpenQuickReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOpenQuickReportToolStripMenuItem.Click

        Dim objQuickReports As IG_QuickReports

        Me.Cursor = Cursors.Wait

        objQuickReports = New IG_QuickReports

        objQuickReports.OpenQuickReport(WC_WPFApplicationHelper.GetSelectedWorkspaceWindowsForm, WC_ApplicationManager.ApplicationInstance.WC_Username)

        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Opens the user's dashboard through the shared command.
    ''' </summary>
    Private Sub ViewMyDashboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuViewMyDashboardToolStripMenuItem.Click

        WC_WPFCommands.Dashboard_ViewDashboard()

    End Sub

    ''' <summary>
    ''' Opens the back-office single-page app at its "/dashboard" route, not the local dashboard
    ''' from the item above.
    ''' </summary>
    Private Sub mnuGoToBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGoToBrowserToolStripMenuItem.Click

        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/dashboard")

    End Sub

    ''' <summary>
    ''' Removes every open workspace tab in one call.
    ''' </summary>
    Private Sub CloseAllWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCloseAllWindowsToolStripMenuItem.Click

        WC_WPFApplicationHelper.RemoveAllWorkSpaceTabs()

    End Sub

#End Region

#Region " Surveys Tab "

    ''' <summary>
    ''' Opens the survey browser form as a workspace tab.
    ''' </summary>
    Private Sub SurveyBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSurveyBrowserToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSurveyBrowser, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens a new survey insert form as a workspace tab.
    ''' </summary>
    Private Sub NewSurveyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewSurveyToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSurveyInsert, False, "", "")

    End Sub

#End Region

#Region " Revenue Tab "

#Region " Payments "

    ''' <summary>
    ''' Opens a new payment insert form as a workspace tab.
    ''' </summary>
    Private Sub CreateANewPaymentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreateANewPaymentToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPaymentInsert, False, "", "")

    End Sub

    ''' <summary>
    ''' Credit card processing is opened through a shared payment command.
    ''' </summary>
    Private Sub CreditCardProcessingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreditCardProcessingToolStripMenuItem.Click

        WC_WPFCommands.Payment_CreditCardProcessing()
    End Sub


    ''' <summary>
    ''' Transaction listing also goes through a shared payment command.
    ''' </summary>
    Private Sub RevenueCreditCardTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRevenueCreditCardTransactionsToolStripMenuItem.Click


        WC_WPFCommands.Payment_Transactions()

    End Sub

#End Region

#Region " Billing "

    ''' <summary>
    ''' From here on, reports are run by passing a report file name and an empty second argument to
    ''' GetReport. The by-affiliation billing item runs the affiliation mailing export report.
    ''' </summary>
    Private Sub ByAffiliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuByAffiliationToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("MailingExport_Affiliation.rpt", "")

    End Sub

#Region " Billing Reports "

    ''' <summary>
    ''' Runs the billings-by-month breakdown report.
    ''' </summary>
    Private Sub AnnualBillingsByAnchorMonthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAnnualBillingsByAnchorMonthToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Revenue_BillingsByMonthBreakdown.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the projected billings report.
    ''' </summary>
    Private Sub ProjectedBillingsForAllMonthsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectedBillingsForAllMonthsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Revenue_ProjectedBillings.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the projected billings report grouped by revenue item.
    ''' </summary>
    Private Sub BillingsForAllMonthsByRevenueItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBillingsForAllMonthsByRevenueItemToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Revenue_ProjectedBillingsByRevenueItem.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the new billing records report.
    ''' </summary>
    Private Sub NewBillingRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewBillingRToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Revenue_NewBillingRecords.rpt", "")

    End Sub

#End Region

    ''' <summary>
    ''' Opens frmExactTarget as a workspace tab.
    ''' </summary>
    Private Sub ExactTargetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuExactTargetToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmExactTarget, False, "", "")

    End Sub

#End Region

#End Region

#Region " Web Content Tab "

    ''' <summary>
    ''' Opens a blank web content insert form as a workspace tab.
    ''' </summary>
    Private Sub NewWebContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewWebContentToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebContentInsert, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens the content management login by one of two routes, chosen by how many setting batch
    ''' names the web API client returns. More than one, for example 2, opens the back-office app
    ''' page so the user can choose. One or none, for example 0 or 1, fetches a single login link to
    ''' open directly. Any exception from either call is caught and shown as a warning instead of
    ''' escaping the click handler.
    ''' </summary>
    Private Sub ContentManagementSystemLoginStripMenuItemMenuItem_Click(sender As Object, e As EventArgs) Handles mnuContentManagementSystemLoginStripMenuItem.Click

        Dim link As String

        Try

            ' GetWeeblySettingBatchNames is called on each click, so the route depends on the
            ' current server answer.
            If _webApiClient.WeeblyClient.GetWeeblySettingBatchNames.Count > 1 Then
                WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/communications/content-management-link")
            Else
                ' Only this branch assigns link. The launch step below depends on it.
                link = _webApiClient.WeeblyClient.GetLoginLink()

            End If

        Catch ex As Exception

            ' A warning is shown on failure; link stays unassigned, so the check below still runs
            ' safely.
            WC_WPFDisplayMessage.DisplayWarningMessage("Could not genreate login url.", Nothing)

        End Try

        ' A local String starts as Nothing, so on the app-page path, after an exception, or when a
        ' blank link comes back, this check fails and nothing is launched.
        If Not String.IsNullOrWhiteSpace(link) Then
            ' Process.Start with a URL hands it to the operating system's default handler, outside
            ' the application's workspace.
            Process.Start(link)

        End If

    End Sub

    ''' <summary>
    ''' Opens the back-office app at its "/forms" route.
    ''' </summary>
    Private Sub JoinFormBuilderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuJoinFormBuilderToolStripMenuItem.Click

        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/forms")

    End Sub

    ''' <summary>
    ''' Opens the web content browser form for editing existing content.
    ''' </summary>
    Private Sub EditWebContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEditWebContentToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebContentBrowser, False, "", "")

    End Sub

#End Region

#Region " Reports Tab "

    ''' <summary>
    ''' Runs the profile listing report.
    ''' </summary>
    Private Sub ProfileListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfileListingToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Profiles_ProfileListing.rpt", "")

    End Sub

    Private Sub ViewWebInputToolStripMenuItem_Click(sender As Object, e As EventArgs)

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebInputBrowser, False, "", "")

    End Sub

    ''' <summary>
    ''' The direct/indirect referrals item runs Referral_ReferralsByCategory.rpt.
    ''' </summary>
    Private Sub DirectIndirectReferralsByDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDirectIndirectReferralsByDateRangeToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Referral_ReferralsByCategory.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the web input results report.
    ''' </summary>
    Private Sub WebInputResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebInputResultsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Web_WebInputResults.rpt", "")

    End Sub

    ''' <summary>
    ''' Opens a form tab, not a report, even though it sits with the reports.
    ''' </summary>
    Private Sub WebContentTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebContentTypesToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebContentTypes, False, "", "")

    End Sub

    ''' <summary>
    ''' Runs the report of members with no event sign-ups.
    ''' </summary>
    Private Sub MembersNotSigningUpForEventsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersNotSigningUpForEventsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Member_NoEventSignUps.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the join form members report.
    ''' </summary>
    Private Sub MembersJoinFormMemberExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersJoinFormMemberExportToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Members_JoinFormMembers.rpt", "")

    End Sub

#Region " Benefit Reports "

    ''' <summary>
    ''' Runs the membership benefit summary report.
    ''' </summary>
    Private Sub MembershipBenefitSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembershipBenefitSummaryToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Benefits_MembershipBenefitSummary.rpt", "")

    End Sub

    ''' <summary>
    ''' The benefit handlers below have names without the _Click suffix; their Handles clauses are
    ''' what connect them to the menu items.
    ''' </summary>
    Private Sub BenefitUsageReportbyMemberToolStripMenuItem(sender As Object, e As EventArgs) Handles mnuBenefitUsageReportbyMemberToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Benefits_BenefitUsageReportbyMember.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the benefit usage report grouped by type.
    ''' </summary>
    Private Sub BenefitUsagebyTypeToolStripMenuItem(sender As Object, e As EventArgs) Handles mnuBenefitUsagebyTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Benefits_BenefitUsageReportbyType.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the benefit summary report for a specified profile.
    ''' </summary>
    Private Sub BenefitSummaryToolStripMenuItem(sender As Object, e As EventArgs) Handles mnuBenefitSummaryToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Benefits_SummaryforSpecifiedProfile.rpt", "")

    End Sub

#End Region

    ''' <summary>
    ''' Runs the membership directory report.
    ''' </summary>
    Private Sub MembershipDirectoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembershipDirectoryToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Member_MembershipDirectory.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the mailing labels report for event attendees.
    ''' </summary>
    Private Sub MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMailingLabelsForEventAttendeesByDateRagneToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("MailingLabels_Avery5160EventAttendeesbyDate.rpt", "")


    End Sub

#End Region

#Region " Admin Tab "

    ''' <summary>
    ''' Joins WebRoot, WebsiteRootFolder and a fixed page path into one address and opens it
    ''' externally through Process.Start, not in a workspace tab. The two root values are joined
    ''' with no separator, so any slash between them must already be part of one of the values.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles mnuBrowseWebContentComponentsToolStripMenuItem.Click

        Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCWebContent/WebContentListPage.aspx")

    End Sub


    ''' <summary>
    ''' Opens frmTemplateManager as a workspace tab.
    ''' </summary>
    Private Sub WebFilesManagerToolStrip_Click_1(sender As Object, e As EventArgs) Handles mnuWebFilesManagerToolStrip.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmTemplateManager, False, "", "")

    End Sub

#End Region

#End Region

#End Region

#Region " Revenue Tab "

    ''' <summary>
    ''' Runs the referral report for an invoice batch.
    ''' </summary>
    Private Sub ReferralReportForInvoiceBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReferralReportForInvoiceBatchToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Referral_ReportforInvoiceBatch.rpt", "")

    End Sub


#End Region

#End Region

#Region " Executive Dashboard Tab "

    ''' <summary>
    ''' Creates the insert form, fills its txtHTML with the string returned by HTMLEditor_EditHTML,
    ''' and only then adds it as a tab. The editor therefore runs before the tab appears, and the
    ''' form opens already holding the edited HTML. The wait cursor covers the whole sequence.
    ''' </summary>
    Private Sub NewHTMLContentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewHTMLContentToolStripMenuItem.Click

        Dim frmNewWebContent As frmWebContentInsert

        Me.Cursor = Cursors.Wait

        frmNewWebContent = New frmWebContentInsert

        'Immediately show the HTML Editor the user selected
        frmNewWebContent.txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML

        WC_WPFApplicationHelper.AddWorkspaceTab(frmNewWebContent, False, "", "")

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs the executive dashboard summary report.
    ''' </summary>
    Private Sub ExecutiveDashboardSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuExecutiveDashboardSummaryToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Executive_Dashboard.rpt", "")

    End Sub

    Private Sub DirectorySummaryOfDailySearchesToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs the successful searches report.
    ''' </summary>
    Private Sub SuccessfullSearchesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSuccessfullSearchesToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Referral_SuccessfulSearches.rpt", "")

    End Sub

    ''' <summary>
    ''' The keywords item passes Referral_TopNKeywords.rpt, so any count limit is applied by that
    ''' report rather than here.
    ''' </summary>
    Private Sub Top50KeywordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop50KeywordsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Referral_TopNKeywords.rpt", "")

    End Sub

    ''' <summary>
    ''' The handlers below each run one exception report, chosen only by file name.
    ''' </summary>
    Private Sub MembersWithoutAMainContactToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWithoutAMainContactToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_MembersWithoutMainContact.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the report of members without an active dues billing.
    ''' </summary>
    Private Sub MembersWithoutAnActiveDuesBillingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWithoutAnActiveDuesBillingToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_MembersWithoutDuesBilling.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the report of members without an active listing.
    ''' </summary>
    Private Sub MembersWithoutAnActiveListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWithoutAnActiveListingToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_MembersWithoutActiveListing.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the report of members without an active web listing.
    ''' </summary>
    Private Sub MembersWithoutAnActiveWebListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWithoutAnActiveWebListingToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_MembersWithoutWebListing.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the report of members whose member-since and join dates do not match.
    ''' </summary>
    Private Sub MembersWhoseMemberSinceDateJoinDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_MembersWithNonMatchingMemberSinceandJoinDates.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the report of non-members who have active dues billings.
    ''' </summary>
    Private Sub NonMembersWITHActiveDuesBillingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNonMembersWITHActiveDuesBillingsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Exception_NonMembersWithDuesBilling.rpt", "")

    End Sub

    ''' <summary>
    ''' Runs the payment totals report.
    ''' </summary>
    Private Sub PaymentTotalsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentTotalsToolStripMenuItem.Click

        WC_WPFApplicationHelper.GetReport("Revenue_PaymentTotals.rpt", "")

    End Sub

    ''' <summary>
    ''' Rewrites every encrypted profile ID field after a Windows Forms Yes/No confirmation. Unlike
    ''' the portal login handler, it wraps the work in a progress bar and a Try block, so a failure
    ''' is shown as an error message instead of escaping.
    ''' </summary>
    Private Sub UpdateEncryptedProfileIDsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUpdateEncryptedProfileIDsToolStripMenuItem.Click

        Me.Cursor = Cursors.Wait

        If Windows.Forms.MessageBox.Show("Are you sure you want to update all Encrypted ProfileID fields?", "Message", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim objProgressBar As IG_ProgressBar
            Dim objProfile As IG_Profile

            objProgressBar = New IG_ProgressBar
            ' The progress bar is shown before the Try block, so it is already visible when the
            ' update starts.
            objProgressBar.ShowProgressBar()

            Try

                objProfile = New IG_Profile

                ' The success message is reached only when UpdateEncryptedProfileIDs returns
                ' without throwing.
                objProfile.UpdateEncryptedProfileIDs()

                WC_WPFDisplayMessage.DisplayInformationMessage("Encrypted ProfileID Fields Updated.", Nothing)

            Catch ex As Exception

                ' Any exception is passed whole to DisplayErrorMessage, with an empty caption.
                WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")

            End Try

            ' Sits outside the Try block, so the progress bar closes after both success and
            ' failure.
            objProgressBar.CloseProgressBar()

        End If

        ' Restores the arrow cursor on both the Yes and the No path.
        Me.Cursor = Cursors.Arrow

    End Sub

#Region "Testing"


    ''' <summary>
    ''' Opens frmWebInputBrowser as a workspace tab.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles mnuWebInputToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWebInputBrowser, False, "", "")

    End Sub

    ''' <summary>
    ''' ShowAllURLS is set before the form is handed to AddWorkspaceTab, so the picker has that
    ''' option from the moment it appears.
    ''' </summary>
    Private Sub URLPickerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuURLPickerToolStripMenuItem.Click

        Dim frmURLCollectionPicker As frmURLDialogPicker


        frmURLCollectionPicker = New frmURLDialogPicker()
        frmURLCollectionPicker.ShowAllURLS = True

        WC_WPFApplicationHelper.AddWorkspaceTab(frmURLCollectionPicker, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens frmEncode as a workspace tab.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem4.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEncode, False, "", "")

    End Sub

    ''' <summary>
    ''' Opens frmEntityTypes as a workspace tab.
    ''' </summary>
    Private Sub EntityTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEntityTypeToolStripMenuItem.Click

        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEntityTypes, False, "", "")

    End Sub

#End Region

#End Region

End Class
