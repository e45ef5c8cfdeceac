' Declares the state for the ucMainMenu user control: a private Web API client, a home-icon slot
' typed as Object, one WC_Menu field and a long run of WC_MenuItem and WC_MenuItem_Separator
' fields. The class is partial, derives from WC_UserControl and is marked DesignerGenerated, and
' the code here declares fields only, with no methods. Every menu field is Friend WithEvents. Any
' handler tied to one of them through a Handles clause is attached when an object is stored in
' that field, and detached when the field is reassigned or set to Nothing. Each field is Nothing
' until it is assigned, so no Handles-bound handler can run for it before then.
#Region " Imports "

Imports WelviNo
Imports TeltaTia
Imports BelreNo
Imports ElsaRo
Imports SyvaLio
Imports BeltaNo
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Runtime.ExceptionServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Collections.Generic

#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ucMainMenu
	Inherits WC_UserControl

	' set up client/server passing.
	Private _webApiClient As WebAPIClient


#Region " Member Variables and Constants "

	''' <summary>
	''' Typed as Object, so it accepts a value of any type and starts as Nothing. Code that reads
	''' members through it must cast or rely on late binding. A value of an unexpected type is
	''' caught only when such a member is used, not when the value is stored. Being Private, it can
	''' be reached only from code inside ucMainMenu.
	''' </summary>
	Private mobj_HomeIcon As Object

#End Region

#Region " Menu Items "

	''' <summary>
	''' This is the one WC_Menu field in the class; every other menu field is a WC_MenuItem or a
	''' WC_MenuItem_Separator. Friend makes it readable and assignable from anywhere in the same
	''' assembly but not from outside it. Storing a different WC_Menu here therefore changes which
	''' instance the Handles-bound handlers listen to, wherever in the assembly that assignment
	''' happens.
	''' </summary>
	Friend WithEvents mnuMainMenu As BeltaNo.WC_Menu
	''' <summary>
	''' A WithEvents field behaves like a property rather than a plain variable. Each assignment
	''' runs the handler rewiring, and passing the field ByRef copies the result back through that
	''' same assignment when the call returns. A Handles clause names the field, not an object, so
	''' it keeps following whatever WC_MenuItem is currently stored here.
	''' </summary>
	Friend WithEvents mnuProfilesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSelectProfilesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCreateaNewProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Separators have their own type, WC_MenuItem_Separator, so code that walks the WC_MenuItem
	''' fields or casts them to WC_MenuItem must handle these fields separately. They are still
	''' declared WithEvents, so a Handles clause can name them for whatever events that type raises.
	''' </summary>
	Friend WithEvents sepCreateNewProfile As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuNewOrganizationProfileWizardToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAddAMemberToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAddAProspectToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuDropMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBenefitManagementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepNewOrganizationProfileWizard As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuProfileChangeRequestsFromWebToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuLegacyProfileChangeRequestsFromWebToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuFrontDeskReferralsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileToolsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUpdateAddressInheritenceToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUpdateEncryptedProfileIDsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuHbaProfileToolsToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field and the next two leave off the ToolStripMenuItem ending that most fields here
	''' carry. So do others further down, such as mnuDirectoryReports and the
	''' mnuConfigurationSettings fields. A search or naming rule that relies on that ending will
	''' miss all of them.
	''' </summary>
	Friend WithEvents mnuExportHbaProfiles As BeltaNo.WC_MenuItem
	Friend WithEvents mnuHbaTranTypeFormulas As BeltaNo.WC_MenuItem
	Friend WithEvents mnuImportHbaProfiles As BeltaNo.WC_MenuItem
	Friend WithEvents sepProfilesHelp As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuProfilesHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuContactsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSelectContactsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCreateNewContactToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepCreateNewContact As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuSelectSalesOpportunitiesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCreateNewSalesOpportunitiesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepContactsHelp As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuContactsHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTasksToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSelectTasksToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileFullInvolvementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileByAffiliationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileAffiliationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileAffiliationTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileAddressesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileRelationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileByStateToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' The name gives no hint of the item's role and is used exactly as it stands. The numbered
	''' mnuToolStripMenuItem fields use 1, 2, 4, 6, 11, 12, 14, 15, 16 and 17, so the numbers are
	''' neither a sequence nor a count. A new field only needs a name that no other member of the
	''' class already uses.
	''' </summary>
	Friend WithEvents mnuToolStripMenuItem1 As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field opens a run of eleven fields whose names share one fragment. They are independent
	''' fields, so code that must treat them alike has to name each one.
	''' </summary>
	Friend WithEvents mnuMailingLabelsAvery5160ByAffiliationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160AllMembersWithAddressTypeParameterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160AffiliationCodeParameterAndAddressTypeParameterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160ByCategoryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160AllMembersWithMainContactsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160AllMembersAndAllPrimaryRelationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160AllProfilesWhoReceiveCommunicationToMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160InvoiceCreationBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160NewMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160RenewedMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailingLabelsAvery5160ActivityRecordsToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Any reference to this field, in a Handles clause or elsewhere, must use the spelling exactly
	''' as declared; any other spelling is an undeclared name and fails to compile.
	''' </summary>
	Friend WithEvents mnuMailingLabelsForEventAttendeesByDateRagneToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem2 As BeltaNo.WC_MenuItem
	''' <summary>
	''' A trailing digit does not mark a later or secondary copy. This suffixed field is declared
	''' well before mnuMembersAndMainProfilesToolStripMenuItem, which has no suffix, and the two are
	''' entirely separate fields.
	''' </summary>
	Friend WithEvents mnuMembersAndMainProfilesToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuDroppedMemberToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuRenewedMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoiceCreationBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPastDueInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuByAffiliationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReceivesCommunicationToMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEnvelopesByAffiliationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEnvelopesByProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProspectsAndMainProfilesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuFakeInvoiceForProspectToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field shares its stem with mnuProfileChangeRequestsFromWebToolStripMenuItem, but the
	''' trailing 1 makes it a distinct field. A handler whose Handles clause names only one of the
	''' two never runs for the other. One handler can serve both by listing both fields, separated
	''' by a comma, in its Handles clause.
	''' </summary>
	Friend WithEvents mnuProfileChangeRequestsFromWebToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCertificationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCertificationsForProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuActiveCertificationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCertificationsExpiringByDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEngagementReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventParticipationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuContactRecordEngagementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNonDuesRevenueEngagementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralRateEngagementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommitteeParticipationToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Every item field has the same type, WC_MenuItem. Nothing in these declarations tells an item
	''' that groups other items apart from one that stands alone.
	''' </summary>
	Friend WithEvents mnuDirectoryReports As BeltaNo.WC_MenuItem
	Friend WithEvents mnuListingsByCategoryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuListingsByMemberTabularToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuListingsByMemberPrintOnlyTabularToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuListingsByMemberWebOnlyTabularToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuListingsSetToExpireToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCategoriesAndKeywordToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuDirectoryExportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembershipDirectoryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralsByDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralsByTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuExecutiveDashboardSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewMembersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewMembersLettersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberAnniversariesByMonthToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberCountsAsOfSpecifiedDateToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This is the 1-suffixed twin of mnuMemberAnniversariesByMonthToolStripMenuItem, which is
	''' declared two fields earlier. The two hold separate objects and have separate handler
	''' bindings.
	''' </summary>
	Friend WithEvents mnuMemberAnniversariesByMonthToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberJoinedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberDroppedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberRenewedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberActivityToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberRetentionToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberRosterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberSegmentationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberLifetimeValueToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersAndMainProfilesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberProspectLetterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersWithNumberOfEmployeesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberInformationUpdateFormLetterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersNotSigningUpForEventsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersJoinFormMemberExportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembershipBenefitSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBenefitUsageReportbyMemberToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBenefitUsagebyTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBenefitSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' The name is used as it stands. mnuSdsdToolStripMenuItem1, further down, is a separate field
	''' with the same stem.
	''' </summary>
	Friend WithEvents mnuSdsdToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuExecutiveSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralsByDateRangeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCategoriesDisplayedByDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralReportForInvoiceBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSuccessfulSearchesByDateToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopCategoriesReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopReferralsByTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopNKeywordsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150DisplayedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150ClickedOnToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150EMailedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150FrontMappedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150FrontDeskReferralsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersOnlyLoginsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSuccessfulSearchesByDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSdsdToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuDirectIndirectReferralsByDateRangeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuContactReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuContactListingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuContactSinceToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersProspectsContactsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSalesProspectsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTaskReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTaskListingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTasksByProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProjectStatusToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProjectBudgetVsActualToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPrintableCalenderToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventAttendeesByDateRangeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventHistoryByTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAttendeeRosterForSingleEventToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventSignUpInformationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventsDisplayedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTableAssignmentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSponsorshipHistoryToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' VB identifiers ignore case, so writing mnuSingleEventRevenueDetailToolStripMenuItem anywhere
	''' refers to this same field. A second field whose name differed from this one only in letter
	''' case would be a duplicate declaration and fail to compile.
	''' </summary>
	Friend WithEvents mnuSIngleEventRevenueDetailToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSingleEventSponsorshipDetailsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSingleEventSurveyResponsesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop5SponsorsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNameBadgesAvery5383ToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNameBadgesAvery5395ToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuHoldingTankSignupsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommitteeReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommitteeSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommitteeRosterToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMeetingAttendanceSheetToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommitteeMeetingDetailsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuRevenueReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAccountsReceivableReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAccountsReceivableSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAccountsReceivableSummaryByProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAgingOverviewToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAgingByProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAgingByRevenueItemAllOpenInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAgingDetailsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCollectionsReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPrePaysToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUnappliedPaymentsOutstandingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoiceReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByDateRangeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByCreationBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByPostingBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByInvoiceNumberToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByEventIDToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuOpenInvoicesByAgingPeriodToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuOpenInvoicesByProfileIDToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoiceCreationLogAutoGenerateLogToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPaymentReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPaymentTotalsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPaymentListingByDateToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPaymentsProcessedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUnappliedPaymentsReceivedToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field is separate from mnuUnappliedPaymentsOutstandingToolStripMenuItem, declared
	''' earlier. Because both names exist in the class, dropping the suffix here would create a
	''' duplicate member.
	''' </summary>
	Friend WithEvents mnuUnappliedPaymentsOutstandingToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCashReceiptsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCreditCardTransactionsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop20ProfilesByPaymentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuHoldingTankPaymentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuStatementReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuStatementAllProfilesWithOpenInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuStatementByProfileIDToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBillingReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAnnualBillingsByAnchorMonthToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProjectedBillingsForAllMonthsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBillingsForAllMonthsByRevenueItemToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewBillingRToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTransactionsReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTransactionsPostedByDebitCreditByBatchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAccountingPackageGournalEntriesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPostedTransactionsForSelectedAccountToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPostedTransactionsForSelectedClassSubclassToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTransactionsByDebitCreditToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTransactionsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAllTransactionsForAProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersOnlyPasswordsWebPortalToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSuccessfullSearchesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUnsuccessfullSearchesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop50KeywordsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuExecutiveSummaryReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReferralsByDateToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopCategoriesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopReferralsByTypeToolStripMenuItem1 As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field, like mnuReferralsByDateToolStripMenuItem1 and
	''' mnuTopReferralsByTypeToolStripMenuItem1 nearby, is the 1-suffixed twin of a field declared
	''' earlier in the class. Code meant to act on both members of any such pair must reference each
	''' one.
	''' </summary>
	Friend WithEvents mnuTopNKeywordsToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150MembersDisplayedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150MembersClickedOnToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150MembersEmailedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150MembersMappedToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTop150MembersFrontDeskToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Three fields share the SuccessfulSearchesByDate stem: the 1-suffixed one, the unsuffixed one
	''' and this 2-suffixed one, declared in that order. mnuSuccessfullSearchesToolStripMenuItem is
	''' a different identifier, not a variant of these. All four are independent fields.
	''' </summary>
	Friend WithEvents mnuSuccessfulSearchesByDateToolStripMenuItem2 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembersOnlyLoginsToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuTopLogoLinkMembersReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventsToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventAttendeesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNameBadgesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventSignUpInformationToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventsDisplayedToolStripMenuItem1 As BeltaNo.WC_MenuItem
	''' <summary>
	''' Apart from the trailing 1, this name matches mnuHoldingTankSignupsToolStripMenuItem, because
	''' Signups and SignUps are the same identifier once case is ignored. The digit alone keeps the
	''' two declarations from clashing.
	''' </summary>
	Friend WithEvents mnuHoldingTankSignUpsToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuInvoicesByEventIDToolStripMenuItem1 As BeltaNo.WC_MenuItem
	''' <summary>
	''' mnuCommunicationToolStripMenuItem, declared further down, is the unsuffixed twin of this
	''' field. Here too, declaration order and suffix are unrelated.
	''' </summary>
	Friend WithEvents mnuCommunicationToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAffiliationTypesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSurveyResultsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSurveyResponsesByProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWebInputResultsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuExceptionReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Separator names are not tied to item fields. No field in the class carries the
	''' DataDictionary stem, and the same holds for sepTwitterSettings, sepStorageMetrics,
	''' sepSocialNetwork and sepWebStatistics. A separator's name therefore cannot be used to work
	''' out which item it belongs with.
	''' </summary>
	Friend WithEvents sepDataDictionary As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuDownloadLatestReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUploadCustomReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepReportsHelp As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuReportsHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCommunicationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixMessengerToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSendMassCommunicationToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSendEmailFromWebMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMessageStatusToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMailChimpSync As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem6 As BeltaNo.WC_MenuItem
	Friend WithEvents sepSendEmail As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuExactTargetToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepExactTarget As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuSendFaxToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuFaxStatusToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepFaxStatus As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuWebToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuIntegratingWebComponentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseDirectoryWebComponentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMemberListingGenericToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseWebPortalToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSurveyListingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuFrontDeskReferralsToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseCalendarWebComponentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuEventsListingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseENewsWebComponentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewsSearchToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewsListingToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseWebContentComponentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrowseeCommerceToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem15 As BeltaNo.WC_MenuItem
	Friend WithEvents sepWebStatistics As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuNewsArticlesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuArticleBrowserToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuNewArticleToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepSocialNetwork As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuBlogToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuViewBlogToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepBlog As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuCapWizSyncToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCQRollCallyncToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCivicDataSyncToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuVoterVoiceSyncToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepCapwizSync As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuMailMergeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUpdateMailMergeTemplatesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepUpdateMailMergeTemplates As BeltaNo.WC_MenuItem_Separator
	''' <summary>
	''' The 2 is part of the name. There is no mnuHTMLEditor or mnuHTMLEditor1 field, so unlike the
	''' suffixes on many other fields here, this digit does not point to a twin.
	''' </summary>
	Friend WithEvents mnuHTMLEditor2ToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuURLPickerToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepCommincationsHelp As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuCommincationsHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWebComponentsHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdminToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAssociationInfoToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUSChamberFederatedPartnership As BeltaNo.WC_MenuItem
	Friend WithEvents sepAssociationInfo As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuManageUsersToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuManageCodesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUserCodesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUserRolesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUserDashboardReportsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUserDepartmentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuUserSubDepartmentsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileCodesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileStatusToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAffiliationsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAffiliationTypesToolStripMenuItem1 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuRelationTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileRelationRoleToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuPhoneTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAddressTypeToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' Unlike its neighbours, this field has no mnu prefix, so a search for mnu-prefixed fields
	''' skips it. It is still Friend WithEvents and is declared the same way as the others.
	''' </summary>
	Friend WithEvents ReportSchedulerToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSetPreferencesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuApplicationSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuiPadSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuSocialMediaCodesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWebPreferencesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixLocalSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixLocalSearchSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixLocalCategoriesSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixLocalResultsSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBelbeNixLocalDetailsSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWebsiteDesignSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWebsiteTemplateSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsEventRegistration As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsReferralReport As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsProfilePortal As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsProfileUpdateForm As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsBigcommerceIntegration As BeltaNo.WC_MenuItem
	Friend WithEvents mnuConfigurationSettingsMemberDropSettings As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBatchDropSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuDropActionSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMembershipLevelManagementToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuProfileSelectorSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBenefitManagementSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuCopyMeSettingsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuVoterVoiceSettings As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBrandingSettings As BeltaNo.WC_MenuItem
	Friend WithEvents sepTwitterSettings As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuDownloadCoreDataToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuRestoreDataToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuRestoreProfileToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuMergeProfilesToolsStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem11 As BeltaNo.WC_MenuItem
	Friend WithEvents sepStorageMetrics As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuEncryptionToolToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem4 As BeltaNo.WC_MenuItem
	Friend WithEvents sepEncodingTool As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuConnectionManagerToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepConnectionManager As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuImportProfileDataFromExcelToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field is paired with the unsuffixed mnuImportProfileDataFromExcelToolStripMenuItem just
	''' before it. No field with a 1 suffix exists for this stem, so suffix numbers are labels, not
	''' positions in a sequence.
	''' </summary>
	Friend WithEvents mnuImportProfileDataFromExcelToolStripMenuItem2 As BeltaNo.WC_MenuItem
	Friend WithEvents sepImportProfileDataFromExcel As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuToolStripMenuItem12 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem14 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuJobScheduler As BeltaNo.WC_MenuItem
	Friend WithEvents mnuBustOutToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuGetQuickReportNameToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuOpenQuickReportToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuReportMetaEditor As BeltaNo.WC_MenuItem
	Friend WithEvents mnuHelpVideoEditor As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdminHelpToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuWindowToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuGoToBrowserToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuViewMyDashboardToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepViewMyDashboard As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuCloseAllWindowsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepCloseAllTabs As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuOpenTabsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdCampaignsMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' This field is distinct from mnuAdCampaignsMenuItem, declared just before it, even though
	''' both share the AdCampaigns stem. The endings MenuItem and ToolStripMenuItem make them two
	''' different identifiers, so each needs its own reference in a Handles clause.
	''' </summary>
	Friend WithEvents mnuAdCampaignsToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepAdCampaigns As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuToolStripMenuItem16 As BeltaNo.WC_MenuItem
	Friend WithEvents mnuToolStripMenuItem17 As BeltaNo.WC_MenuItem
	Friend WithEvents sepAdCampaignOrderForm As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuAdCampaignAgreementTypesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdCampaignAgreementClassesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdCampaignTypesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents mnuAdCampaignPhasesToolStripMenuItem As BeltaNo.WC_MenuItem
	Friend WithEvents sepAdCampaignPhases As BeltaNo.WC_MenuItem_Separator
	Friend WithEvents mnuAdUnitTypesToolStripMenuItem As BeltaNo.WC_MenuItem
	''' <summary>
	''' A Handles clause accepts only fields declared WithEvents, or Me, MyBase and MyClass. A new
	''' menu entry that should receive Handles-bound handlers therefore needs a Friend WithEvents
	''' field declared like the ones in this region. A field declared without WithEvents compiles,
	''' but it cannot appear in a Handles clause.
	''' </summary>
	Friend WithEvents mnuAssignAvailableAdUnitTypesToolStripMenuItem As BeltaNo.WC_MenuItem

#End Region

End Class
