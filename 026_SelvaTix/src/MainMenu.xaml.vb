' Serves as the application's main menu: each click handler opens one screen. Most create a new
' form or user control and hand it to WC_WPFApplicationHelper.AddWorkspaceTab, or pass a .rpt file
' name to GetReport. The rest open a web page, either inside the application through a web-client
' tab or outside it through Process.Start, or they show a modal dialog. Web-client pages are built
' from the class-level mobj_URLs, except in the two profile handlers, which make their own local
' URL manager. Help items record a session-tracking entry before they launch the browser, and no
' handler depends on another having run first.
Imports System.Windows
Imports BelreNo
Imports BeltaNo
Imports Telerik.Windows
Imports System.Windows.Controls
Imports WelviNo
Imports Belbenix_Server
Imports TeltaTia
Imports System.Net.Http
Imports SyvaLio
Imports System.Windows.Forms
Imports Belbenix
Imports System.Windows.Markup

Partial Public Class ucMainMenu
    Inherits WC_UserControl


#Region "Global Declares"

#End Region

    ''' <summary>
    ''' Affinity Types Edit Form
    ''' </summary>
    Private Sub AffinityTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAffinityTypesToolStripMenuItem.Click
        ' Each click builds a new form instance, so repeated clicks never share a form object.
        ' This is the form overload used throughout the file: the form, then False, then two empty
        ' strings. The user-control overload used from ucJobs onward takes its arguments in a
        ' different order. The Call keyword is optional and changes nothing.
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmAffinityTypes, False, "", "")
    End Sub

    ''' <summary>
    ''' Some handlers declare EventArgs and others RoutedEventArgs for the same kind of Click event.
    ''' VB's relaxed delegate conversion accepts both, because RoutedEventArgs derives from
    ''' EventArgs.
    ''' </summary>
    Private Sub AccountCodeExceptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccountCodeExceptionsToolStripMenuItem.Click
        ' GetReport receives only the report file name here, and every GetReport call in this file
        ' passes an empty string as its second argument. Editing the name changes which report
        ' file is requested.
        WC_WPFApplicationHelper.GetReport("Exception_AccountCodes.rpt", "")
    End Sub

    Private Sub ARBExceptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuARBExceptionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Exception_ARB.rpt", "")
    End Sub
    ''' <summary>
    ''' This exception report and the next one differ only in the .rpt file name each passes.
    ''' </summary>
    Private Sub mnuMembershipLevelProfileStatusExceptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembershipLevelProfileStatusExceptionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Exception_MembershipLevelProfileStatus.rpt", "")
    End Sub

    Private Sub mnuMembershipLevelBillingRecordExceptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembershipLevelBillingRecordExceptionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Exception_MembershipLevelBillings.rpt", "")
    End Sub

    Private Sub AffinityMemberTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAffinityMemberTypeToolStripMenuItem.Click
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmAffinityMemberTypes, False, "", "")
    End Sub

    ''' <summary>
    ''' Image Gallery Add New Image Form
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem7.Click
        ' Hands the work to WC_WPFCommands instead of creating a form here, so how the new-image
        ' screen opens is decided there.
        Call WC_WPFCommands.WebContent_NewWebContentImage()
    End Sub

    ''' <summary>
    ''' Coupon Type Form
    ''' </summary>
    Private Sub CouponTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCouponTypesToolStripMenuItem.Click
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCouponTypes, False, "", "")
    End Sub

    ''' <summary>
    ''' Cost Centers Form
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem8.Click
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmCostCenter, False, "", "")
    End Sub

    ''' <summary>
    ''' Transaction Type Form
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem9.Click
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmTransactions, False, "", "")
    End Sub

    ''' <summary>
    ''' Collection report
    ''' </summary>
    Private Sub CollectionsReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCollectionsReportToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_CollectionsReport.rpt", "")
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem10.Click
        ' Uses the same delegation as the image item above, but through the document command.
        Call WC_WPFCommands.WebContent_NewWebContentDocument()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem11.Click
        ' frmDatabaseStatistics is not qualified with a namespace, so it resolves through the
        ' Imports list. If two imported namespaces defined this name, the reference would not
        ' compile until it was qualified.
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New frmDatabaseStatistics, False, "", "")
    End Sub

    Private Sub AnnonymousWebInterestTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAnnonymousWebInterestTypesToolStripMenuItem.Click
        Call WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmAnnonymousWebInterestType, False, "", "")
    End Sub

    Private Sub EventHistoryByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventHistoryByTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_EventTypeHistory.rpt", "")
    End Sub

    Private Sub CategoriesDisplayedByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCategoriesDisplayedByDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referrals_SelectedCategoriesDateRange.rpt", "")
    End Sub

    Private Sub SalesOpportunitiesCreatedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSalesOpportunitiesCreatedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("SalesOpportunitiesCreated_DateRange.rpt", "")
    End Sub

    Private Sub SalesOpportunitiesProjectedRevenueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSalesOpportunitiesProjectedRevenueToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("SalesOpportunitiesProjected.rpt", "")
    End Sub

    Private Sub StatusSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuStatusSummaryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profile_StatusSummary.rpt", "")
    End Sub

    Private Sub ProjectSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProjectSummaryToolStripMenuItem.Click
        ' The project summary opens as a form tab rather than through GetReport, unlike the
        ' summary reports around it.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectGantt, False, "", "")
    End Sub


    Private Sub PostedTransactionsForSelectedAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostedTransactionsForSelectedAccountToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DebitCreditTransactionsForSelectedAccount.rpt", "")
    End Sub

    Private Sub PostedTransactionsForSelectedClassSubclassToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPostedTransactionsForSelectedClassSubclassToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DebitCreditTransactionsForSelectedClassSubclass.rpt", "")
    End Sub

    Private Sub MembersAndMainProfilesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuMembersAndMainProfilesToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("MailingExport_MembersWithMainProfiles.rpt", "")
    End Sub

    Private Sub MemberSegmentationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberSegmentationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_SegmentationReport.rpt", "")
    End Sub

    Private Sub MemberLifetimeValueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberLifetimeValueToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_LifetimeValueReport.rpt", "")
    End Sub

    Private Sub CapWizSyncToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCapWizSyncToolStripMenuItem.Click
        ' The two sync screens here and below open as ordinary form tabs, with the same fixed
        ' False and empty-string arguments.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCapWizData, False, "", "")
    End Sub

    Private Sub CQRollCallyncToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCQRollCallyncToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCQRollCallData, False, "", "")
    End Sub

    Private Sub ECommerceItemCategoriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceItemCategoriesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComCategories, False, "", "")
    End Sub


    Private Sub ECommerceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComItemType, False, "", "")
    End Sub

    Private Sub ECommerceToolStripMenuItemCustomField_Click(sender As Object, e As EventArgs) Handles mnuECommerceToolStripMenuItemCustomField.Click
        ' Relies on the class-level mobj_URLs. The relative path is appended with no separator
        ' added, so "base" & "/webclient/..." gives "base/webclient/...", and a base ending in "/"
        ' would produce a double slash. The last two arguments are the booleans False and True, in
        ' that order.
        Call WC_WPFApplicationHelper.AddWorkspaceWebClientTab(mobj_URLs.GetWCPagesV12FolderPath_Secure() & "/webclient/admin/ecommerce/itemtypeitemtypecustomfield.aspx", "eCommerce Custom Fields", False, True)
    End Sub

    Private Sub ECommerceShippingTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceShippingTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComShippingType, False, "", "")
    End Sub

    Private Sub ECommerceOptionTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceOptionTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComOptionType, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem12.Click
        ' A new utility object is created on every click, so the invoice-message check reflects
        ' the state at the moment of the click.
        Dim mobj_WIC As New IG_WelraNoUtilities
        'check for invoice message
        If mobj_WIC.ClientHasInvoiceMessages = True Then
            ' ShowDialog is modal, so the handler does not return until the user closes the
            ' dialog, and its result is not read.
            Dim frmMsg As New frmPELNOVELDialog
            Call frmMsg.ShowDialog()
        Else
            ' Runs only when the check returns anything other than True. Nothing is passed as the
            ' second argument.
            WC_WPFDisplayMessage.DisplayInformationMessage("There are no messages to view.", Nothing)
        End If
    End Sub

    Private Sub ECommerceItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceItemsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEComBrowser, False, "", "")
    End Sub

    Private Sub ECommerceTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceTransactionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComTransactions, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles mnuBrowseeCommerceToolStripMenuItem.Click
        ' Passes a URL to Process.Start, which on .NET Framework's default shell-execute opens the
        ' system's default handler. The three parts are joined with no separator, so WebRoot and
        ' WebsiteRootFolder must carry their own slashes.
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCEcommerce/eComListPage.aspx")
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem6.Click
        ' This item opens as a modal dialog instead of a workspace tab, and its return value is
        ' ignored.
        Dim fSendEmail As New frmSendEmail
        fSendEmail.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem13_Click_2(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem13.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmReportExplorer, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem14.Click
        Try
            ' The handler is wrapped in Try because starting an external process can throw.
            Dim psiOpt As ProcessStartInfo
            Dim strFullPath As String

            ' Starting "explorer" with a folder path as its argument opens a file-manager window
            ' on that folder. FullName supplies the absolute path of the application folder.
            psiOpt = New ProcessStartInfo("explorer")
            strFullPath = WC_ApplicationManager.ApplicationInstance.ApplicationFolder.FullName
            psiOpt.Arguments = strFullPath
            Process.Start(psiOpt)

        Catch ex As Exception
            ' Any exception, whether from reading the folder or from Process.Start, is shown to
            ' the user instead of leaving the click handler unhandled. The second argument is an
            ' empty string.
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")

        End Try

    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem15.Click
        ' Builds its address from the same three-part WebRoot + WebsiteRootFolder pattern as the
        ' storefront item above.
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCWebStats/WebStats.aspx")
    End Sub

    Private Sub ExternalWebServiceUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuExternalWebServiceUsersToolStripMenuItem.Click
        ' Another modal dialog; execution waits here until it closes.
        Dim fWebServiceAccess As New frmWebServiceAccess
        fWebServiceAccess.ShowDialog()
    End Sub

    Private Sub ECommerceImportTrackingNumbersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuECommerceImportTrackingNumbersToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmeComTrackingNumberImport, False, "", "")
    End Sub

    Private Sub MemberCountsAsOfSpecifiedDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberCountsAsOfSpecifiedDateToolStripMenuItem.Click
        ' The as-of date is not supplied by this code; only the report file name goes to
        ' GetReport.
        WC_WPFApplicationHelper.GetReport("Member_CountAsOfDate.rpt", "")
    End Sub


    Private Sub SingleEventSurveyResponsesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSingleEventSurveyResponsesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_SurveyResponses.rpt", "")
    End Sub

    Private Sub SalesFunnelByIndividualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSalesFunnelByIndividualToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Sales_FunnelbyIndividual.rpt", "")
    End Sub

    Private Sub NewSinceStartDateBySalespersonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewSinceStartDateBySalespersonToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Sales_OpportunitiesNewSinceStartingDatebySalesperson.rpt", "")
    End Sub

    Private Sub SalesProspectsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuSalesProspectsToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Sales_Prospects.rpt", "")
    End Sub

    Private Sub ReceivesCommunicationToMembersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReceivesCommunicationToMembersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("MailingExport_ProfilesWhoReceiveCommunicationToMembers.rpt", "")
    End Sub

    Private Sub AccrualRevenueRecognitionSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccrualRevenueRecognitionSummaryToolStripMenuItem.Click
        ' Revenue recognition opens as a form tab, although most neighbouring revenue items open
        ' reports.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmRevenueRecognition, False, "", "")
    End Sub

    Private Sub BannerTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBannerTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmBannerTypes, False, "", "")
    End Sub

    Private Sub UserDepartmentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUserDepartmentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmDepartmentCodes, False, "", "")
    End Sub

    Private Sub BudgetTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBudgetTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmBudgetTypeCodes, False, "", "")
    End Sub

    Private Sub BudgetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBudgetToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmBudget, False, "", "")
    End Sub

    Private Sub ListingTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New Belbenix.frmListingTypeCodes, False, "", "")
    End Sub

    Private Sub AccountsReceivableSummaryByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccountsReceivableSummaryByProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AccountsReceivableSummarybyProfile.rpt", "")
    End Sub

    Private Sub URLTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuURLTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmURLTypeCodes, False, "", "")
    End Sub

    Private Sub ProjectStatusToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuProjectStatusToolStripMenuItem1.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmProjectStatusCodes, False, "", "")
    End Sub

    Private Sub WidgetTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWidgetTypeToolStripMenuItem.Click
        ' A widget-type item built in the same way as the other code-table form tabs.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmWidgetTypeCodes, False, "", "")

    End Sub

    Private Sub WebTemplateManagerBETAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebTemplateManagerBETAToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmTemplateManager2, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem5_Click_1(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem5.Click
        ' Unlike the storefront and web-stats items, this address omits WebsiteRootFolder, so it
        ' resolves directly under WebRoot. The blog item below uses the same form.
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & "/community/default.aspx")
    End Sub

    Private Sub ViewBlogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuViewBlogToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & "/blog/default.aspx")
    End Sub

    Private Sub PopulateUsersToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles mnuPopulateUsersToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmManageCommunity, False, "", "")
    End Sub

    Private Sub VirtualURLManagementToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuVirtualURLManagementToolStripMenuItem1.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmVirtualURLs, False, "", "")
    End Sub

    Private Sub DomainManagementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDomainManagementToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmEntityDomains, False, "", "")
    End Sub

    Private Sub AdCampaignsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdCampaignsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdCampaign, False, "", "")
    End Sub

    Private Sub AdCampaignTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdCampaignTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdCampaignType, False, "", "")
    End Sub

    Private Sub AdCampaignAgreementTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdCampaignAgreementTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdAgreementType, False, "", "")
    End Sub

    Private Sub ManualRefundProcessingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuManualRefundProcessingToolStripMenuItem.Click
        ' Manual refunds open as an ordinary form tab; any refund handling lives inside
        ' frmCreditCardManualRefunds.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCreditCardManualRefunds, False, "", "")
    End Sub

    Private Sub AdCampaignAgreementClassesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdCampaignAgreementClassesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdAgreementClass, False, "", "")
    End Sub

    Private Sub AdCampaignPhasesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdCampaignPhasesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdCampaignPhase, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem16.Click
        ' Joined to WebRoot without WebsiteRootFolder, as the community and blog items are.
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & "/External/WCPages/WCAdCampaign/AdCampaignDashboard.aspx")
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem17.Click
        ' Built on SSL_HTTPS_URL instead of WebRoot. The whole string, base included, is
        ' lowercased, and Trim removes only leading and trailing whitespace, so a base with
        ' upper-case path segments is launched in lower case.
        Dim strURL As String = (WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL & "/external/wcpages/wcadcampaign/adcampaignorders.aspx").ToLower.Trim
        System.Diagnostics.Process.Start(strURL)
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles mnuToolStripMenuItem18.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmPaymentBrowser, False, "", "")
    End Sub

    Private Sub UserSubDepartmentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUserSubDepartmentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSubDepartmentCodes, False, "", "")
    End Sub

    Private Sub AdUnitTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdUnitTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdUnitType, False, "", "")
    End Sub

    Private Sub AssignAvailableAdUnitTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAssignAvailableAdUnitTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAdUnitTypeAvailability, False, "", "")
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles mnuJobScheduler.Click
        ' Uses the user-control overload: the control, two strings, then False and True. The
        ' tab-title string is empty here, while the VertAptAssoc items further down supply one.
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucJobs, "", "", False, True)
    End Sub

    Private Sub mnuRevenueGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRevenueGroupsToolStripMenuItem.Click
        ' This item and the next follow the same user-control pattern with empty strings.
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucRevenueGroupEditor, "", "", False, True)
    End Sub

    Private Sub mnuTaskBrowserToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuTaskBrowserToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucTasksBrowser, "", "", False, True)
    End Sub

    Private Sub mnuHTMLEditor2ToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuHTMLEditor2ToolStripMenuItem.Click
        ' From here the items delegate to WC_WPFCommands helpers with no arguments, so each
        ' screen's setup is decided in that module.
        WC_WPFCommands.HTMLEditor_EditHTML()
    End Sub

    Private Sub mnuReportMetaEditor_Click(Sender As Object, e As RoutedEventArgs) Handles mnuReportMetaEditor.Click
        WC_WPFCommands.Report_ReportMetaDataEditor()
    End Sub

    Private Sub mnuCertificationTypesToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuCertificationTypesToolStripMenuItem.Click
        ' Certification types and activity sources are separate commands, one per item.
        WC_WPFCommands.Certification_CertificationTypes()
    End Sub

    Private Sub mnuCertificationActivitySourcesToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuCertificationActivitySourcesToolStripMenuItem.Click
        WC_WPFCommands.Certification_CertificationActivitySources()
    End Sub

    Private Sub mnuCECreditTypesToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuCECreditTypesToolStripMenuItem.Click
        WC_WPFCommands.CE_Credit_EditCreditTypes()
    End Sub

    Private Sub mnuHelpVideoEditor_Click(Sender As Object, e As RoutedEventArgs) Handles mnuHelpVideoEditor.Click
        WC_WPFCommands.Help_EditHelpVideos()
    End Sub

    Private Sub mnuSocialMediaCodesToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuSocialMediaCodesToolStripMenuItem.Click
        ' The item is named for social media codes but calls the settings command.
        WC_WPFCommands.SocialMedia_SocialMediaSettings()
    End Sub

    Private Sub mnuClassTypeCodesToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuClassTypeCodesToolStripMenuItem.Click
        ' Like the eCommerce custom-field item, this joins the class-level mobj_URLs secure V12
        ' path with a relative page path and passes a tab title followed by False, True.
        WC_WPFApplicationHelper.AddWorkspaceWebClientTab(mobj_URLs.GetWCPagesV12FolderPath_Secure() & "/webclient/admin/revenue/classtype.aspx", "Class Type Codes", False, True)
    End Sub

    Private Sub ReportSchedulerToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles ReportSchedulerToolStripMenuItem.Click
        ' This handler's Handles clause names ReportSchedulerToolStripMenuItem without the "mnu"
        ' prefix that every other item in this file uses.
        WC_WPFCommands.ReportScheduler_ViewScheduledReports()
    End Sub

    Private Sub mnuVertAptAssocProfileDesignationsToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuVertAptAssocProfileDesignationsToolStripMenuItem.Click
        ' Supplies a non-empty title as the second argument, where the jobs, revenue-group and
        ' task items pass "".
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucVertAptAssoc_ProfileDesignation, "Profile Designations", "", False, True)
    End Sub

    Private Sub mnuVertAptAssocOtherAssociationsToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuVertAptAssocOtherAssociationsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucVertAptAssoc_OtherAssociation, "Individual Other Associations", "", False, True)
    End Sub

    Private Sub mnuProfileRelationRoleToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuProfileRelationRoleToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New ucProfileRelationRole, "Relation Roles", "", False, True)
    End Sub

    Private Sub mnuExportHbaProfiles_Click(Sender As Object, e As RoutedEventArgs) Handles mnuExportHbaProfiles.Click
        ' The two HBA items here and below open form tabs, while the HBA import that follows opens
        ' a web-client page.
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmHBAExport, False, "", "")
    End Sub

    Private Sub mnuHbaTranTypeFormulas_Click(Sender As Object, e As RoutedEventArgs) Handles mnuHbaTranTypeFormulas.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmHbaTranTypeFormulas, False, "", "")
    End Sub

    Private Sub mnuImportHbaProfiles_Click(Sender As Object, e As RoutedEventArgs) Handles mnuImportHbaProfiles.Click
        Call WC_WPFApplicationHelper.AddWorkspaceWebClientTab(mobj_URLs.GetWCPagesV12FolderPath_Secure() & "/webclient/vertical/hba/wmsimport.aspx", "WMS Import", False, True)
    End Sub

    Private Sub mnuRestoreProfileToolStripMenuItem_Click(Sender As Object, e As RoutedEventArgs) Handles mnuRestoreProfileToolStripMenuItem.Click
        ' This local mobj_URLs hides the class-level field of the same name, but only within this
        ' method. Each click therefore builds a fresh WC_SystemURLManager.
        Dim mobj_URLs As New WC_SystemURLManager
        ' The getter is called without parentheses, which VB allows for members that take no
        ' arguments. The booleans come in the order True, False, the reverse of the
        ' AddWorkspaceWebClientTab calls, so keep them in position when copying either pattern.
        Call WC_WPFCommands.WebBrowsing_ViewWebClientWebPageInApplication(mobj_URLs.GetWebClientRestoreProfilePage_FullQualified_Secure, "Restore Profile", True, False)
    End Sub

    Private Sub mnuMergeProfilesToolsStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuMergeProfilesToolsStripMenuItem.Click
        Dim mobj_URLs As New WC_SystemURLManager
        ' Merge follows exactly the same local-manager pattern as restore; only the page getter
        ' and the title differ.
        Call WC_WPFCommands.WebBrowsing_ViewWebClientWebPageInApplication(mobj_URLs.GetWebClientMergeProfilesPage_FullQualified_Secure, "Merge Profiles", True, False)
    End Sub

    Private Sub mnuMembershipLevelManagementToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuMembershipLevelManagementToolStripMenuItem.Click
        WC_WPFCommands.MembershipLevel_OpenMembershipLevelManagement()
    End Sub

    Private Sub mnuProfileSelectorSettingsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuProfileSelectorSettingsToolStripMenuItem.Click
        Call WC_WPFCommands.ProfileSelector_OpenProfileSelectorSettings()
    End Sub


    Private Sub mnuBenefitManagementSettingsToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuBenefitManagementSettingsToolStripMenuItem.Click
        ' ToLower is applied to the entire URL, query included, so
        ' "ClientDisplay=true&settinggroup=benefits" reaches the page as
        ' "clientdisplay=true&settinggroup=benefits". The base path is lowercased as well.
        WC_WPFApplicationHelper.AddWorkspaceWebClientTab((mobj_URLs.GetWCPagesV12FolderPath_Secure & "/webclient/belbenix/settings/Edit_Public.aspx?ClientDisplay=true&settinggroup=benefits").ToLower, "Benefit Management Settings", False, True)
    End Sub

    Private Sub mnuBenefitManagementToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuBenefitManagementToolStripMenuItem.Click
        WC_WPFCommands.Benefit_OpenBenefitManagement()
    End Sub

    Private Sub mnuUSChamberFederatedPartnership_Click(sender As Object, e As RoutedEventArgs) Handles mnuUSChamberFederatedPartnership.Click
        ' The menu item's name and the command it calls use different names; the call itself takes
        ' no arguments.
        WC_WPFCommands.CydeLix_FederatedPartnershipConfig()
    End Sub


    Private Sub mnuCertificationsForProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCertificationsForProfileToolStripMenuItem.Click
        ' The three certification reports use the Call keyword, while other report items call
        ' GetReport without it; the behaviour is the same.
        Call WC_WPFApplicationHelper.GetReport("Certifications_ByProfile.rpt", "")
    End Sub

    Private Sub mnuActiveCertificationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuActiveCertificationsToolStripMenuItem.Click
        Call WC_WPFApplicationHelper.GetReport("Certifications_Active.rpt", "")
    End Sub

    Private Sub mnuCertificationsExpiringByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCertificationsExpiringByDateToolStripMenuItem.Click
        Call WC_WPFApplicationHelper.GetReport("Certifications_ByExpirationDate.rpt", "")
    End Sub

    Private Sub mnuProfilesHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfilesHelpToolStripMenuItem.Click
        ' The tracking call runs before Process.Start, so the entry is requested even if the
        ' browser launch then throws, since there is no Try here. ActiveSessionID is read at click
        ' time. The arguments are category "Help", source "ucMainMenu", and a label that is the
        ' only thing that changes between help items.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Profiles Help Menu Item", "")
        ' ToLower.Trim is applied to a literal: a mixed-case slug such as "Profiles-and-Members"
        ' is launched as "profiles-and-members", and Trim finds no surrounding spaces to remove.
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001576451-Profiles-and-Members".ToLower.Trim)
    End Sub

    Private Sub mnuContactsHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuContactsHelpToolStripMenuItem.Click
        ' The same track-then-launch pair is used, labelled "Contacts Help Menu Item".
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Contacts Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001578652-Contacts-and-Sales".ToLower.Trim)
    End Sub

    Private Sub mnuTasksHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTasksHelpToolStripMenuItem.Click
        ' Tasks help: the label and the category path differ, and the pattern is otherwise
        ' identical.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Tasks Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001578672-Tasks-and-Projects".ToLower.Trim)
    End Sub

    Private Sub mnuEventsHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventsHelpToolStripMenuItem.Click
        ' Events help uses the same order, with tracking first and the launch second.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Events Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001576531-Events".ToLower.Trim)
    End Sub

    Private Sub mnuCommitteesHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommitteesHelpToolStripMenuItem.Click
        ' Committees help uses the same two-step pattern.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Committees Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001578692-Committees".ToLower.Trim)
    End Sub

    Private Sub mnuRevenueHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRevenueHelpToolStripMenuItem.Click
        ' Revenue help uses the same two-step pattern.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Revenue Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001578712-Revenue".ToLower.Trim)
    End Sub

    Private Sub mnuReportsHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReportsHelpToolStripMenuItem.Click
        ' Reports help uses the same two-step pattern.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Reports Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001576591-Reports".ToLower.Trim)
    End Sub

    Private Sub mnuCommincationsHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommincationsHelpToolStripMenuItem.Click
        ' The tracking label is spelled correctly even though the handler name is not, so reports
        ' on the tracking data see "Communications".
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Communications Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001576611-Communications".ToLower.Trim)
    End Sub

    Private Sub mnuWebComponentsHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebComponentsHelpToolStripMenuItem.Click
        ' Still records a tracking entry under its own label.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Web Components Help Menu Item", "")
        ' Unlike the other help items, this address has no category path, so it opens the help
        ' site's start page.
        System.Diagnostics.Process.Start("https://help.example/hc/en-us".ToLower.Trim)
    End Sub

    Private Sub mnuAdminHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdminHelpToolStripMenuItem.Click
        ' Admin help follows the same pattern as the items above.
        WC_WPFCommonDataManager.WC_SessionManager.AddSessionTrackingData(WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID, "Help", "ucMainMenu", "Admin Help Menu Item", "")
        System.Diagnostics.Process.Start("https://help.example/hc/en-us/categories/360001576711-System-Administration".ToLower.Trim)
    End Sub


#Region "Engagement"
    ''' <summary>
    ''' This handler declares RoutedEventArgs, which matches the WPF Click signature exactly. The
    ''' reports in this region still pass only a file name to GetReport.
    ''' </summary>
    Private Sub mnuEventParticipationToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuEventParticipationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Engagement_EventSignUps.rpt", "")
    End Sub

    Private Sub mnuContactRecordEngagementToolStripMenuItem_Click(sender As Object, e As RoutedEventArgs) Handles mnuContactRecordEngagementToolStripMenuItem.Click
        ' The contact-engagement report is built like the event-participation report above; only
        ' the .rpt name differs.
        WC_WPFApplicationHelper.GetReport("Engagement_Contacts.rpt", "")
    End Sub
#End Region

End Class
