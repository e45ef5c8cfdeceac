' Sets up the main menu control when it first loads and keeps its Window submenu in step with the
' open workspace tabs. The initial-load handler creates the web API client, applies report
' licensing, security levels and feature-based hiding, and then applies report metadata. That
' metadata is read straight from cache or, without the core license, by a background worker whose
' completion handler applies it again. Each time the Window submenu opens, the entries after the
' first five are removed and one entry is rebuilt for each workspace tab. Clicking one of those
' entries selects a tab by its position in the submenu.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports Telerik.Windows.Controls


Imports BelreNo
Imports WelviNo
Imports BeltaNo
Imports System.IO

Partial Public Class ucMainMenu
    Inherits WC_UserControl

#Region " Constructors "

    Public Sub New()
        MyBase.new()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"
    Dim mlst_WorkspaceTabList As New List(Of WC_MenuItem)
    Dim mobj_ReportsMetaCollection As New List(Of WC_ReportMeta)
    Dim mobj_URLs As New BelreNo.WC_SystemURLManager
    ''' <summary>
    ''' VB runs field initializers after MyBase.New and before InitializeComponent, so this lookup
    ''' happens before the control has XAML resources or a parent. "LevelTwo" must therefore be
    ''' resolvable from application-level resources, or FindResource throws during construction.
    ''' </summary>
    Private _levelTwoStyle As Style = Me.FindResource("LevelTwo")

#End Region

#Region "Initialization"

    ''' <summary>
    ''' The order matters here. _webApiClient must exist before RestrictSpecificMenuItemsVisibility
    ''' and the content-management check below read from it. Report licensing also runs before the
    ''' security and visibility passes.
    ''' </summary>
    Public Sub Me_LoadedInitially(ByVal Sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally
        Dim lobj_ReferralReportSetting As Object

        Try
            _webApiClient = New SyvaLio.WebAPIClient()
        Catch ex As Exception
            ' A failure while creating the client is rethrown as a new exception carrying only the
            ' original message text, so the rest of the menu setup does not run.
            Throw New Exception("There was an error intializing the web api client.  " & ex.Message)
        End Try

        RestrictSpecificReportMenuItemsVisibility()

        If WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore Then
            SetMenuItemSecurityLevels()
            ApplyMenuSecurity()
            RestrictSpecificMenuItemsVisibility()
            Dim lobj_ReportMetaManager As New BelreNo.WC_ReportMetaManager
            ' The core-license path loads the metadata synchronously on the UI thread and applies
            ' it at once when at least one entry comes back.
            mobj_ReportsMetaCollection = lobj_ReportMetaManager.GetActiveReportsMetaDataFromCache(-1)
            If mobj_ReportsMetaCollection.Count >= 1 Then
                ApplyMenuReportsMetaData()
            End If
        Else
            'Load the report meta data in the background
            Dim lobj_BackgroundWorker As New WC_WPFBackgroundWorker
            AddHandler lobj_BackgroundWorker.DoWork, AddressOf BW1_DoWork
            AddHandler lobj_BackgroundWorker.RunWorkerCompleted, AddressOf BW1_Completed
            ' The worker starts before the security passes, so metadata loading overlaps the rest
            ' of this handler. Its result reaches the menu only through BW1_Completed.
            lobj_BackgroundWorker.RunWorkerAsync()
            SetMenuItemSecurityLevels()
            ApplyMenuSecurity()
            RestrictSpecificMenuItemsVisibility()
        End If

        ' This runs on both paths. In the background path it sees whatever
        ' mobj_ReportsMetaCollection holds at this moment, starting from the empty list set by the
        ' field initializer.
        ApplyMenuReportsMetaData()

        If Not WC_AssociationInfoManager.IsHba Then
            mnuHbaProfileToolsToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        If Not WC_AssociationInfoManager.IsChamberOfCommerce Then
            mnuUSChamberFederatedPartnership.Visibility = Visibility.Collapsed
        End If

        ' Either license on its own is enough to show the benefit management item.
        If WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixAccelerate OrElse WC_WPFCommonDataManager.ProductLicenseManager.HasBenefitManagement Then
            mnuBenefitManagementToolStripMenuItem.Visibility = Visibility.Visible
        Else
            mnuBenefitManagementToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        mlst_WorkspaceTabList.Add(mnuViewMyDashboardToolStripMenuItem)
        mlst_WorkspaceTabList.Add(mnuCloseAllWindowsToolStripMenuItem)

        lobj_ReferralReportSetting = WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.ReferralReporting, "", "", WC_ConfigSetting.ReferralReportingSettings.ReferralReportType).SettingValue
        ' The referral report item stays only when the setting's text is exactly "2". For example,
        ' "1" or an empty value hides it. Hidden, unlike Collapsed, keeps the item's layout space.
        If String.IsNullOrEmpty(CStr(lobj_ReferralReportSetting)) OrElse lobj_ReferralReportSetting.ToString <> "2" Then
            mnuConfigurationSettingsReferralReport.Visibility = Visibility.Hidden
        End If

        ' CBool converts the setting's value, so a value that is not convertible to Boolean makes
        ' this line throw and ends the load handler.
        If CBool(WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.ProfileUpdateForm, "", "", WC_ConfigSetting.ProfileUpdateFormSettings.UseLegacyChangeRequests).SettingValue) Then
            Dim lint_PendingRequestsCount As Integer = WC_ProfileManager.GetProfilePendingChangeRequestsCount
            ' With legacy requests on, the item shows only when at least one change request is
            ' pending. For example, a count of 0 collapses it.
            mnuLegacyProfileChangeRequestsFromWebToolStripMenuItem.Visibility = If(lint_PendingRequestsCount > 0, Visibility.Visible, Visibility.Collapsed)
        Else
            mnuLegacyProfileChangeRequestsFromWebToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        ' The menu item and its separator are collapsed together, so no orphan separator is left
        ' behind.
        If Not _webApiClient.WeeblyClient.HasWeeblySettings Then
            mnuContentManagementSystemLoginStripMenuItem.Visibility = Visibility.Collapsed
            sepContentManagementSystemLogin.Visibility = Visibility.Collapsed
        End If

    End Sub

#End Region


#Region "Security"
    ''' <summary>
    ''' Apply color symbol and security level property
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetMenuItemSecurityLevels()
        ' For Each casts every top-level entry to WC_MenuItem, so each top-level item in
        ' mnuMainMenu must be of that type.
        For Each mitm As WC_MenuItem In mnuMainMenu.Items ' Each top level menu option
            '  Loop each menu item
            LoopThruMenuItemsToSetSecurityElement(mitm)
        Next
    End Sub

    ''' <summary>
    ''' This walks the tree depth-first, setting the parent's security element before recursing into
    ''' its children. Separators and other non-WC_MenuItem children are skipped by the TypeOf check.
    ''' </summary>
    Private Sub LoopThruMenuItemsToSetSecurityElement(ByVal MenuItem As WC_MenuItem)

        Dim lint_LoopCounter As Integer

        'Set the color of the parent node
        SetMenuSecurityElement(MenuItem) ' Set Color & Security Level Property
        If MenuItem.HasItems Then

            For lint_LoopCounter = 0 To MenuItem.Items.Count - 1

                If TypeOf MenuItem.Items.Item(lint_LoopCounter) Is WC_MenuItem Then
                    LoopThruMenuItemsToSetSecurityElement(MenuItem.Items.Item(lint_LoopCounter))
                End If
            Next
        End If


    End Sub


#End Region

#Region "Home Menu"

    ''' <summary>
    ''' This runs on the worker thread and touches no UI. The list is handed over through e.Result
    ''' to BW1_Completed.
    ''' </summary>
    Private Sub BW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim mobj_ReportMetaManager As New BelreNo.WC_ReportMetaManager
        e.Result = mobj_ReportMetaManager.GetActiveReportsMetaDataFromCache(-1)
        mobj_ReportMetaManager = Nothing
    End Sub

    Private Sub BW1_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' On a worker error the menu keeps whatever metadata was applied during load, and no
        ' message is shown.
        If Not (e.Error Is Nothing) Then
            Exit Sub 'Nothing happpens if there are errors
        Else
            Try
                ' If reading or casting e.Result fails, for example when the work was cancelled or
                ' returned another type, the empty Catch swallows it and the earlier metadata
                ' stays in place.
                mobj_ReportsMetaCollection = CType(e.Result, List(Of WC_ReportMeta))
                If mobj_ReportsMetaCollection.Count >= 1 Then
                    ApplyMenuReportsMetaData() 'This is applying the report meta data after background worker has completed.
                End If
            Catch
                'Nothing to do
            End Try
        End If
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' This returns the live menu item itself, so callers change the displayed menu directly.
    ''' </summary>
    Public Function GetRevenueReportsParentMenuItem() As WC_MenuItem
        Return mnuRevenueReportsToolStripMenuItem
    End Function


#End Region

#Region "RadMenu"
#End Region

#Region "Belbenix Window Menu"
    ''' <summary>
    ''' The submenu is rebuilt on every open. Entries 0 to 4 are fixed, and everything from index 5
    ''' onward is regenerated from the current tabs.
    ''' </summary>
    Public Sub nuWindowToolStripMenuItem_SubmenuOpened(ByVal Sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles mnuWindowToolStripMenuItem.SubmenuOpened

        'WB-788 Clear out old menu items from Window menu that should not be there
        Dim lint_loop As Integer = 5
        Dim lint_Count As Integer = mnuWindowToolStripMenuItem.Items.Count
        ' RemoveAt shifts later items down, so the index stays at 5 while the count shrinks. For
        ' example, with 8 items, index 5 is removed three times and the count goes 8 → 7 → 6 → 5,
        ' which ends the loop.
        Do While lint_loop <= lint_Count - 1
            If mnuWindowToolStripMenuItem.Items.Item(lint_loop) IsNot Nothing Then
                'found one
                mnuWindowToolStripMenuItem.Items.RemoveAt(lint_loop)
                lint_Count -= 1
            End If
        Loop

        ' The dashboard icon is moved off its menu item only while it is still there. After that,
        ' mobj_HomeIcon keeps it so later openings can still put it on the dashboard tab entry.
        If mnuViewMyDashboardToolStripMenuItem.Icon IsNot Nothing Then
            mobj_HomeIcon = mnuViewMyDashboardToolStripMenuItem.Icon
            mnuViewMyDashboardToolStripMenuItem.Icon = Nothing
        End If

        ' One entry is added for each workspace tab, in collection order. Tag holds the tab ID,
        ' and the header comes from the tab label's content text.
        For Each lobj_WorkspaceTab As WC_WorkspaceTabItem In WC_WPFApplicationHelper.WorkspaceTabs
            Dim mnuWindowItem As New WC_MenuItem
            mnuWindowItem.Style = _levelTwoStyle
            mnuWindowItem.Header = lobj_WorkspaceTab.HeaderLabel.Content.ToString
            ' GetType Is compares exact types, so only content whose type is exactly
            ' ucHomeDahsboard gets the home icon and gesture text.
            If lobj_WorkspaceTab.Content.GetType Is GetType(ucHomeDahsboard) Then
                'set icon
                mnuWindowItem.Icon = mobj_HomeIcon
                ' InputGestureText only displays "F11" beside the entry. It binds no key by
                ' itself.
                mnuWindowItem.InputGestureText = "F11"
            End If
            mnuWindowItem.Tag = lobj_WorkspaceTab.ID
            ' Each rebuilt entry gets its own handler. The entries removed above on the next open
            ' take their handlers with them.
            AddHandler mnuWindowItem.Click, AddressOf OpenTabMenuItem_Click
            mnuWindowToolStripMenuItem.Items.Add(mnuWindowItem)
        Next

    End Sub

    ''' <summary>
    ''' The clicked entry is found by reference, and its position in the submenu is turned into a
    ''' tab index.
    ''' </summary>
    Private Sub OpenTabMenuItem_Click(ByVal Sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim mnuChoosenWindowItem As WC_MenuItem
        mnuChoosenWindowItem = CType(Sender, WC_MenuItem)
        Dim lint_Counter As Integer = 0

        For Each lobj_MenuItem As Object In mnuWindowToolStripMenuItem.Items
            If TypeOf lobj_MenuItem Is WC_MenuItem Then ' skip seperator
                If mnuChoosenWindowItem Is CType(lobj_MenuItem, WC_MenuItem) Then ' this is the Menu item that was chosen
                    ' The counter advances for every entry, separators included, so it is the
                    ' entry's absolute position. For example, the entry at position 6 selects tab
                    ' index 2, and positions below 4 select nothing.
                    If lint_Counter >= 4 Then ' first 4 are Tab-Home, Close Tab, Close All Tabs, Previous Tab?, Next Tab? 
                        WC_WPFApplicationHelper.SetSelectedWorkspaceTabByTabIndex(lint_Counter - 4) 'set the correct tab (opened tab count)
                        Exit For ' exit loop
                    End If
                End If
            End If
            lint_Counter += 1
        Next

    End Sub

#End Region

#Region "Profile Management"

#End Region

#Region "Menu"

#Region "Configuration"

#End Region

#Region "Reports"


#End Region

#End Region


#Region " New Hide/Show Menus (based on Members) "

    ''' <summary>
    ''' Licensing is applied only to the Reports subtree here. The rest of the menu is handled by
    ''' the security and visibility passes.
    ''' </summary>
    Private Sub RestrictSpecificReportMenuItemsVisibility()
        LoopThruMenuItemsToApplyLicensing(mnuReportsToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Handles whether some nonstandard menu items are visible to the user
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RestrictSpecificMenuItemsVisibility()

        Dim lobj_BelbenixMainForm As Object 'Create a generic object variable
        Dim lobj_BetaHelper As New WC_BetaHelper

        mnuTopLogoLinkMembersReportToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default

        lobj_BelbenixMainForm = Application.Current.MainWindow


        'WB-1093 Limiting for users on back end
        If Not WC_VersionHelper.IsAlpha Then mnuImportProfileDataFromExcelToolStripMenuItem2.Visibility = Visibility.Collapsed

        mnuJobScheduler.Visibility = Visibility.Collapsed 'Set to false as we do not want anyone to be using the function until I have finished it.

        ' Unless the database is the internal corporate one, this whole group of corporate-only
        ' items is collapsed.
        If Not WC_WelraNoUtilities.IsInternalCorpDatabase Then
            'Corporate Only
            mnuAdCampaignsMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuBudgetToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuBudgetTypesToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuJobScheduler.Visibility = Visibility.Collapsed 'Set Default
            mnuTaskBrowserToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuHTMLEditor2ToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuRevenueGroupsToolStripMenuItem.Visibility = Visibility.Collapsed 'Set Default
            mnuReportMetaEditor.Visibility = Visibility.Collapsed
            mnuHelpVideoEditor.Visibility = Visibility.Collapsed
        End If

        '' ''Begin WB-3642  WEBSITE MANAGEMENT menu could be limited to only showing for users with access to "HTML Documents"

        If Not WC_ApplicationManager.ApplicationInstance.WebsiteRootIsCALLANIXFolder And Not lobj_BetaHelper.IsClientBeta Then
            'Beta or CALLANIX Only
            mnuURLTypeToolStripMenuItem.Visibility = Visibility.Collapsed
            ' The condition uses And rather than AndAlso, so both flags are always evaluated.
            ' These website items stay visible when either the website-root flag or client beta is
            ' true.
            mnuWidgetTypeToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuListingTypesToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuURLManagementToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        '' ''End WB-3642  WEBSITE MANAGEMENT menu could be limited to only showing for users with access to "HTML Documents"


        If Not WC_ApplicationManager.ApplicationInstance.Blog Then
            mnuBlogToolStripMenuItem.Visibility = Visibility.Collapsed
            sepBlog.Visibility = Visibility.Collapsed
        End If

        'Social Network is available only if the Client is a paying Central Web Connect account and is setup in Belbenix
        If Not WC_ApplicationManager.ApplicationInstance.SocialNetwork Then
            'CentralWebConnect
            mnuSocialNetworkToolStripMenuItem.Visibility = Visibility.Collapsed
            sepSocialNetwork.Visibility = Visibility.Collapsed
        End If

        'CMS2 is available for Beta in CMS2 Development account
        If Not WC_ApplicationManager.ApplicationInstance.CMS2 Then
            mnuWebTemplateManagerBETAToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        ' Directory instances keep these items visible but disabled, instead of hiding them.
        If WC_ApplicationManager.ApplicationInstance.Directory Then
            mnuViewMyDashboardToolStripMenuItem.IsEnabled = False
            mnuCreateaNewProfileToolStripMenuItem.IsEnabled = False
            mnuNewOrganizationProfileWizardToolStripMenuItem.IsEnabled = False
            mnuSendFaxToolStripMenuItem.IsEnabled = False
            mnuFaxStatusToolStripMenuItem.IsEnabled = False
        End If 'If WC_ApplicationManager.ApplicationInstance.Directory 

        ' The eCommerce items collapse only when both the application flag and the license are
        ' missing.
        If Not WC_ApplicationManager.ApplicationInstance.eCommerce AndAlso Not WC_WPFCommonDataManager.ProductLicenseManager.HasECommerce Then
            mnuECommerceToolStripMenuItem1.Visibility = Visibility.Collapsed
            mnuECommerceCodesToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuBrowseeCommerceToolStripMenuItem.Visibility = Visibility.Collapsed
        End If 'not WC_ApplicationManager.ApplicationInstance.eCommerce



        ' The sync item hides when the application lacks the feature, and also whenever
        ' HasCQRollCall is true, even if the feature is enabled.
        If Not WC_ApplicationManager.ApplicationInstance.CapWiz OrElse WC_WPFCommonDataManager.ProductLicenseManager.HasCQRollCall Then
            mnuCapWizSyncToolStripMenuItem.Visibility = Visibility.Collapsed
            sepCapwizSync.Visibility = Visibility.Collapsed
        End If

        If Not WC_WPFCommonDataManager.ProductLicenseManager.HasJobScheduler Then
            ReportSchedulerToolStripMenuItem.Visibility = Visibility.Collapsed
        End If


        'Added CQRollCall Sync Menu
        If Not WC_WPFCommonDataManager.ProductLicenseManager.HasCQRollCall Then
            mnuCQRollCallyncToolStripMenuItem.Visibility = Visibility.Collapsed
        End If
        'WB-1596
        If Not WC_WPFCommonDataManager.ProductLicenseManager.HasVoterVoice OrElse Not _webApiClient.VoterVoice.HasVoterVoice Then
            mnuVoterVoiceSyncToolStripMenuItem.Visibility = Visibility.Collapsed
        End If
        'Bring Back Deactivated Update Address Inheritence
        mnuUpdateAddressInheritenceToolStripMenuItem.Visibility = Visibility.Collapsed
        'Hide out post invoices menu item
        mnuPostInvoicesToolStripMenuItem.Visibility = Visibility.Collapsed
        mnuPostInvoicePaymentsToolStripMenuItem.Visibility = Visibility.Collapsed
        mnuPostUnappliedPaymentsToolStripMenuItem.Visibility = Visibility.Collapsed


        'Begin WB-1592 Add menu items to Belbenix Equip
        mnuPostAdjustmentsToolStripMenuItem.Visibility = Visibility.Collapsed
        sepPostAdjustments.Visibility = Visibility.Collapsed
        'End WB-1592

        mnuBelbeNixMessengerToolStripMenuItem.Visibility = Visibility.Collapsed

        ' This item and the others collapsed without a condition through to the association check
        ' stay hidden under every license and setting. Showing one means changing its line here.
        mnuToolStripMenuItem6.Visibility = Visibility.Collapsed


        mnuExactTargetToolStripMenuItem.Visibility = Visibility.Collapsed
        sepExactTarget.Visibility = Visibility.Collapsed

        mnuIntegratingWebComponentsToolStripMenuItem.Visibility = Visibility.Collapsed

        mnuAlertBrowserToolStripMenuItem.Visibility = Visibility.Collapsed


        'WB-1013
        mnuMailMergeToolStripMenuItem.Visibility = Visibility.Collapsed

        mnuUpdateMailMergeTemplatesToolStripMenuItem.Visibility = Visibility.Collapsed
        sepUpdateMailMergeTemplates.Visibility = Visibility.Collapsed

        mnuBannerCodesToolStripMenuItem.Visibility = Visibility.Collapsed

        mnuBustOutToolStripMenuItem.Visibility = Visibility.Collapsed
        mnuGetQuickReportNameToolStripMenuItem.Visibility = Visibility.Collapsed
        mnuOpenQuickReportToolStripMenuItem.Visibility = Visibility.Collapsed

        mnuAffiliationTypesToolStripMenuItem.Visibility = Visibility.Collapsed

        mnuToolStripMenuItem15.Visibility = Visibility.Collapsed


        ' Both branches collapse the apartment codes item and the relation role item. Only the
        ' listing types and relation type items actually depend on the association type.
        If WC_AssociationInfoManager.IsApartmentAssociation Then
            mnuListingTypesToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuRelationTypeToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuProfileRelationRoleToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuVertAptAssocCodesToolStripMenuItem.Visibility = Visibility.Collapsed
        Else
            'This is a general association
            'Begin WB-1437 remove menu item if not an apartment association
            mnuVertAptAssocCodesToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuProfileRelationRoleToolStripMenuItem.Visibility = Visibility.Collapsed
            'End WB-1438
        End If

        'Begin WB-1012
        If Not WC_VersionHelper.IsCertificationModuleEnabled Then
            mnuCertificationTypesToolStripMenuItem.Visibility = Visibility.Collapsed
            mnuCertificationActivitySourcesToolStripMenuItem.Visibility = Visibility.Collapsed
        End If
        'End WB-1012

        'Begin WB - 646 COMPLIANCE
        If Not WC_VersionHelper.IsImportInvoicesFeatureEnabled Then
            mnuImportInvoiceToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        'End WB-646

        'Begin WB-1382 Remove Membership Level Management Menu Item if CanAccessMembershipLeveleManagement is false
        If Not WC_WPFCommands.MembershipLevel_CanAccessMembershipLevelManagement Then
            mnuMembershipLevelManagementToolStripMenuItem.Visibility = Visibility.Collapsed
        End If
        'End WB-1382 

        'Remove Profile Selector Settings Menu Item if CanAccessProfileSelectorSettings is false
        If Not WC_WPFCommands.ProfileSelector_CanAccessProfileSelectorSettings Then
            mnuProfileSelectorSettingsToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        'Hide QBO specific revenue class type codes items when not needed.
        Dim lobj_AccountingPackageMgr As New WC_AccountingPackageManager
        ' The boolean from UsesQuickBooksAccountingPackage decides whether the revenue class type
        ' code items are shown.
        ShowQboDesktopRevenueClassTypeCodesMenuItem(lobj_AccountingPackageMgr.UsesQuickBooksAccountingPackage)

        ' Civic
        Dim ldo_capwiz As New Belbenix.IG_CapWiz
        ' CBool converts the UseCivicData value, so the sync item shows only when it converts to
        ' True.
        If Not CBool(ldo_capwiz.UseCivicData) Then
            mnuCivicDataSyncToolStripMenuItem.Visibility = Visibility.Collapsed
        End If

        ' Mail Chimp
        Dim lobj_SystemSettings As New WC_SystemSettings
        lobj_SystemSettings = WC_SystemSettingsManager.GetSystemSettings()

        ' VB's = treats Nothing as equal to "", so a missing or empty username or API key hides
        ' the sync item. Both values must be present for it to show.
        If (lobj_SystemSettings.MailChimp_Username = "" OrElse lobj_SystemSettings.MailChimp_APIKey = "") Then
            mnuMailChimpSync.Visibility = Visibility.Collapsed
        End If

    End Sub

#End Region

End Class
