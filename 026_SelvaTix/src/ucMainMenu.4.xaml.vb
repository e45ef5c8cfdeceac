' Routes the main menu's item clicks to the application's reports, tools and web pages, with one
' Click handler per menu item bound through a Handles clause. Most handlers pass a fixed report
' file name to WC_WPFApplicationHelper.GetReport. Others construct a form and hand it to
' WC_WPFApplicationHelper.AddWorkspaceTab, open a modal dialog, call a WC_WPFCommands entry point,
' or launch a web page whose address is built from the WebRoot and WebsiteRootFolder values of
' WC_ApplicationManager.ApplicationInstance. The handlers share no fields, so each click stands
' alone and they can run in any order. Several report files are reached from more than one menu
' item.
Imports Belbenix
Imports System.ComponentModel
Imports BelreNo
Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl


#Region "Event Handler"
    ''' <summary>
    ''' Each handler in this group passes only a report file name to
    ''' WC_WPFApplicationHelper.GetReport, and that string is the handler's whole contract, so
    ''' renaming or moving a .rpt file means editing the literal here. Events_EventsDisplayed.rpt is
    ''' also opened by EventsDisplayedToolStripMenuItem1_Click, so both literals have to change
    ''' together.
    ''' </summary>
    Private Sub EventsDisplayedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventsDisplayedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_EventsDisplayed.rpt")
    End Sub
    ''' <summary>
    ''' The Handles clause binds this method to the Click event of
    ''' mnuTableAssignmentsToolStripMenuItem, which the language requires to be a WithEvents field
    ''' of this class. Renaming that field without updating the clause is a compile error.
    ''' </summary>
    Private Sub TableAssignmentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTableAssignmentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_TableAssignments.rpt")
    End Sub
    ''' <summary>
    ''' Method names have no effect on wiring. Only the Handles clause decides which menu item's
    ''' click runs a body, so two methods with similar names can still be bound to different items.
    ''' </summary>
    Private Sub SponsorshipHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSponsorshipHistoryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_SponsorshipHistory.rpt")
    End Sub
    Private Sub SIngleEventRevenueDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSIngleEventRevenueDetailToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_RevenueDetails.rpt")
    End Sub
    ''' <summary>
    ''' No parameters, event ID or selection state are passed from this control. The report receives
    ''' nothing but the file name, so any filtering has to come from GetReport or the report itself.
    ''' </summary>
    Private Sub SingleEventSponsorshipDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSingleEventSponsorshipDetailsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_EventSponsorhips.rpt")
    End Sub
    Private Sub Top5SponsorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop5SponsorsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_Top5_Sponsors.rpt")
    End Sub
    ''' <summary>
    ''' Events_NameBadge_Avery5383.rpt is opened both here and by NameBadgesToolStripMenuItem_Click
    ''' further down. The Avery5395 item that follows uses a different report file.
    ''' </summary>
    Private Sub NameBadgesAvery5383ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNameBadgesAvery5383ToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_NameBadge_Avery5383.rpt")
    End Sub
    Private Sub NameBadgesAvery5395ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNameBadgesAvery5395ToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_NameBadge_Avery5395.rpt")
    End Sub
    ''' <summary>
    ''' Events_HTSignUpsAndAttendees.rpt is reached from this item and also from
    ''' HoldingTankSignUpsToolStripMenuItem1_Click.
    ''' </summary>
    Private Sub HoldingTankSignupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuHoldingTankSignupsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_HTSignUpsAndAttendees.rpt")
    End Sub

    ''' <summary>
    ''' Committee reports all use the Committees_ file prefix. Nothing in these handlers checks that
    ''' a file exists, so a missing or misnamed file only shows up inside GetReport.
    ''' </summary>
    Private Sub CommitteeSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommitteeSummaryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Committees_CommitteeSummary.rpt")
    End Sub
    Private Sub CommitteeRosterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommitteeRosterToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Committees_Roster.rpt")
    End Sub
    Private Sub MeetingAttendanceSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMeetingAttendanceSheetToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Committees_AttendanceSheet.rpt")
    End Sub
    Private Sub CommitteeMeetingDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCommitteeMeetingDetailsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Committees_MeetingDetails.rpt")
    End Sub

    ''' <summary>
    ''' Accounts receivable and aging reports. The aging overview and aging-by-profile items open
    ''' different files, Revenue_AgingSummaryOverview.rpt and Revenue_AgingSummary.rpt, so editing
    ''' one report leaves the other untouched.
    ''' </summary>
    Private Sub AccountsReceivableSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccountsReceivableSummaryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AccountsReceivableSummary.rpt")
    End Sub
    Private Sub AgingOverviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAgingOverviewToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AgingSummaryOverview.rpt")
    End Sub
    Private Sub AgingByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAgingByProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AgingSummary.rpt")
    End Sub
    ''' <summary>
    ''' The two by-revenue-item aging entries open different files. This one opens the
    ''' all-open-invoices report, and the next opens the WithAsOfDate variant. Neither handler
    ''' supplies a date or any other value.
    ''' </summary>
    Private Sub AgingByRevenueItemAllOpenInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AgingSummaryByRevItem.rpt")
    End Sub
    Private Sub AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AgingSummaryByRevenueItemWithAsOfDate.rpt")
    End Sub

    ''' <summary>
    ''' Aging details, prepayments and outstanding unapplied payments each map to their own Revenue_
    ''' report file.
    ''' </summary>
    Private Sub AgingDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAgingDetailsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AgingDetailsReport.rpt")
    End Sub
    Private Sub PrePaysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPrePaysToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PrePays.rpt")
    End Sub
    ''' <summary>
    ''' Revenue_UnappliedPaymentsOutstanding.rpt is opened here and again by
    ''' UnappliedPaymentsOutstandingToolStripMenuItem1_Click, so two menu items lead to the same
    ''' report.
    ''' </summary>
    Private Sub UnappliedPaymentsOutstandingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUnappliedPaymentsOutstandingToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_UnappliedPaymentsOutstanding.rpt")
    End Sub

    ''' <summary>
    ''' Invoice listings each use a separate report file per selector (date range, creation batch,
    ''' posting batch, invoice number, event ID). The selector value itself is never passed from
    ''' here.
    ''' </summary>
    Private Sub InvoicesByDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByDateRangeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesByDateRange.rpt")
    End Sub
    Private Sub InvoicesByCreationBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByCreationBatchToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesBatchCreationParam.rpt")
    End Sub
    Private Sub InvoicesByPostingBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByPostingBatchToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesBatchPostingParam.rpt")
    End Sub
    Private Sub InvoicesByInvoiceNumberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByInvoiceNumberToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesInvoiceNumParam.rpt")
    End Sub
    ''' <summary>
    ''' Revenue_InvoicesEventIDParam.rpt is also opened by
    ''' InvoicesByEventIDToolStripMenuItem1_Click, so a rename must be applied to both handlers.
    ''' </summary>
    Private Sub InvoicesByEventIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByEventIDToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesEventIDParam.rpt")
    End Sub

    ''' <summary>
    ''' Open invoices by aging period use the plain Revenue_OpenInvoices.rpt, and the by-profile
    ''' item uses the ProfileIDParam file.
    ''' </summary>
    Private Sub OpenInvoicesByAgingPeriodToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOpenInvoicesByAgingPeriodToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_OpenInvoices.rpt")
    End Sub
    Private Sub OpenInvoicesByProfileIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuOpenInvoicesByProfileIDToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_OpenInvoicesProfileIDParam.rpt")
    End Sub

    ''' <summary>
    ''' The auto-generate log menu item opens the by-batch creation log report.
    ''' </summary>
    Private Sub InvoiceCreationLogAutoGenerateLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoiceCreationLogAutoGenerateLogToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoiceCreationLogByBatch.rpt")
    End Sub

    ''' <summary>
    ''' Payment reports. Listing by date, payments processed and unapplied payments received each
    ''' open a distinct file.
    ''' </summary>
    Private Sub PaymentListingByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentListingByDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PaymentListing.rpt")
    End Sub
    Private Sub PaymentsProcessedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentsProcessedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PaymentsProcessed.rpt")
    End Sub
    ''' <summary>
    ''' The unapplied-payments-received item opens Revenue_UnappliedPayments.rpt, not the
    ''' Outstanding report used by the next handler.
    ''' </summary>
    Private Sub UnappliedPaymentsReceivedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUnappliedPaymentsReceivedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_UnappliedPayments.rpt")
    End Sub
    ''' <summary>
    ''' Second binding to the outstanding unapplied payments report, identical in effect to
    ''' UnappliedPaymentsOutstandingToolStripMenuItem_Click.
    ''' </summary>
    Private Sub UnappliedPaymentsOutstandingToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuUnappliedPaymentsOutstandingToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Revenue_UnappliedPaymentsOutstanding.rpt")
    End Sub
    Private Sub PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PaymentsAndTheRevenueItemsTheyWereAppliedAgainst.rpt")
    End Sub

    ''' <summary>
    ''' Cash receipts, credit card transactions, top profiles by payment and holding-tank payments
    ''' reports, one file each.
    ''' </summary>
    Private Sub CashReceiptsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCashReceiptsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_CashReceipt.rpt")
    End Sub
    Private Sub CreditCardTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCreditCardTransactionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_CreditCardTransactions.rpt")
    End Sub
    Private Sub Top20ProfilesByPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop20ProfilesByPaymentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_Top20Profiles.rpt")
    End Sub
    Private Sub HoldingTankPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuHoldingTankPaymentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_HTPayments.rpt")
    End Sub

    ''' <summary>
    ''' The all-profiles statement and the by-profile statement use separate files. The by-profile
    ''' one carries the ProfileIDParam suffix used elsewhere for profile-filtered reports.
    ''' </summary>
    Private Sub StatementAllProfilesWithOpenInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuStatementAllProfilesWithOpenInvoicesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_Statement.rpt")
    End Sub
    Private Sub StatementByProfileIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuStatementByProfileIDToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_StatementProfileIDParam.rpt")
    End Sub

    ''' <summary>
    ''' Transaction reports. The by-debit-credit and posted-by-batch items open two different
    ''' DebitCreditTransactions files.
    ''' </summary>
    Private Sub TransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTransactionsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_Transactions.rpt")
    End Sub
    Private Sub TransactionsByDebitCreditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTransactionsByDebitCreditToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DebitCreditTransactions.rpt")
    End Sub
    Private Sub TransactionsPostedByDebitCreditByBatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTransactionsPostedByDebitCreditByBatchToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DebitCreditTransactionsByBatchPosting.rpt")
    End Sub
    ''' <summary>
    ''' This item opens the accounting package journal entries report under the Revenue_ prefix.
    ''' </summary>
    Private Sub mnuAccountingPackageGournalEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAccountingPackageGournalEntriesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AccountingPackageJournalEntries.rpt")
    End Sub
    ''' <summary>
    ''' Although this sits among the revenue handlers, its report file carries the Profile_ prefix.
    ''' </summary>
    Private Sub AllTransactionsForAProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAllTransactionsForAProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Profile_AllTransactions.rpt")
    End Sub

    ''' <summary>
    ''' Adjustment and revenue analysis reports, each mapped one to one to a Revenue_ file.
    ''' </summary>
    Private Sub AdjustmentsByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAdjustmentsByTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_AdjustmentsbyType.rpt")
    End Sub
    Private Sub RevenueByTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRevenueByTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_RevenueByType.rpt")
    End Sub
    Private Sub DuesVsNonDuesRevenueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDuesVsNonDuesRevenueToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DuesVsNonDues.rpt")
    End Sub
    Private Sub DuesBilledAndPaidByDueDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDuesBilledAndPaidByDueDateToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_DuesBilledAndPaid.rpt")
    End Sub
    Private Sub TwoYearComparisonOfRevenueInvoicedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTwoYearComparisonOfRevenueInvoicedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_TwoYearInvoiceComparison.rpt")
    End Sub

    ''' <summary>
    ''' Batch reports grouped by payment type and by product.
    ''' </summary>
    Private Sub BatchByPaymentTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBatchByPaymentTypeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_BatchPayment.rpt")
    End Sub
    Private Sub BatchByProductToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBatchByProductToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_BatchProduct.rpt")
    End Sub

    ''' <summary>
    ''' Monthly invoice billing, new member income and the basic revenue recognition report.
    ''' </summary>
    Private Sub InvoicesBilledAndPaidByMonthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInvoicesBilledAndPaidByMonthToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesBilledAndPaidByMonth.rpt")
    End Sub
    Private Sub NewMemberIncomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewMemberIncomeToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_NewMemberIncome.rpt")
    End Sub
    Private Sub DeferredRevenueRecognitionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDeferredRevenueRecognitionToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_RevenueRecognition.rpt")
    End Sub
    ''' <summary>
    ''' The invoice-based item maps to the report whose file name ends in AcrualBasis, and the
    ''' payment-based item below maps to the one ending in CashBasis. Swapping these literals would
    ''' swap the accounting basis the user gets.
    ''' </summary>
    Private Sub DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDeferredRevenueRecognitionInvoiceBasedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_RevenueRecognitionWithCurrentMonthRecognizedAmountAcrualBasis.rpt")
    End Sub
    ''' <summary>
    ''' Payment-based counterpart of the handler above, opening the CashBasis recognition report.
    ''' </summary>
    Private Sub DeferredRevenueRecognitionPaymentBasedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDeferredRevenueRecognitionPaymentBasedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_RevenueRecognitionWithCurrentMonthRecognizedAmountCashBasis.rpt")
    End Sub
    ''' <summary>
    ''' Sales by user and the revenue-type-by-profile cross-tab report.
    ''' </summary>
    Private Sub SalesByUserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSalesByUserToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_SalesByUser.rpt")
    End Sub
    Private Sub ProfilesAndRevenueItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuProfilesAndRevenueItemsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_RevenueTypeAndProfileCrossTab.rpt")
    End Sub

    ''' <summary>
    ''' Pledge campaign totals and pledges with their invoices and payments.
    ''' </summary>
    Private Sub PledgeCampaignTotalsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPledgeCampaignTotalsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PledgeCampaignTotals.rpt")
    End Sub
    Private Sub PledgesAndInvoicesPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPledgesAndInvoicesPaymentsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Revenue_PledgesAndInvoices.rpt")
    End Sub

    ''' <summary>
    ''' Member listing reports. The first two use the Members_ prefix and the next three use
    ''' Member_, so the exact literal matters when locating files.
    ''' </summary>
    Private Sub ListingByCategoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingByCategoryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ListingsByCategory.rpt")
    End Sub
    Private Sub ListingsByMemberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuListingsByMemberToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Members_ListingsByMemberTabular.rpt")
    End Sub
    Private Sub MembersAndMainProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersAndMainProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MemberMainProfile.rpt")
    End Sub
    Private Sub MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_MembersAndRelatedProfilesWhoReceiveCommunication.rpt")
    End Sub
    Private Sub CategoriesAndKeywordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCategoriesAndKeywordsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Member_CategoriesKeywords.rpt")
    End Sub

    ''' <summary>
    ''' Admin_WebPortalPasswords.rpt is opened here and by WebPortalPasswordsToolStripMenuItem_Click
    ''' in the admin group.
    ''' </summary>
    Private Sub MembersOnlyPasswordsWebPortalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMembersOnlyPasswordsWebPortalToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Admin_WebPortalPasswords.rpt")
    End Sub

    ''' <summary>
    ''' Referral search and activity reports, all under the Referral_ prefix.
    ''' </summary>
    Private Sub UnsuccessfullSearchesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUnsuccessfullSearchesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_UnsuccessfulSearches.rpt")
    End Sub
    Private Sub ExecutiveSummaryReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuExecutiveSummaryReportToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Executive_Summary.rpt")
    End Sub
    Private Sub ReferralsByDateToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuReferralsByDateToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Referral_DateRange.rpt")
    End Sub
    Private Sub TopCategoriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTopCategoriesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_TopCategories.rpt")
    End Sub
    ''' <summary>
    ''' The top-referrals-by-type item opens Referral_TopMembers.rpt.
    ''' </summary>
    Private Sub TopReferralsByTypeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuTopReferralsByTypeToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Referral_TopMembers.rpt")
    End Sub
    Private Sub TopNKeywordsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuTopNKeywordsToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Referral_TopNKeywords.rpt")
    End Sub

    ''' <summary>
    ''' Top 150 member reports, one file per activity: displayed, clicked, e-mailed, mapped and
    ''' front desk.
    ''' </summary>
    Private Sub Top150MembersDisplayedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150MembersDisplayedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150Displayed.rpt")
    End Sub
    Private Sub Top150MembersClickedOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150MembersClickedOnToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150Clicked.rpt")
    End Sub
    Private Sub Top150MembersEmailedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150MembersEmailedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150E-Mailed.rpt")
    End Sub
    Private Sub Top150MembersMappedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150MembersMappedToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150Mapped.rpt")
    End Sub
    Private Sub Top150MembersFrontDeskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTop150MembersFrontDeskToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Referral_Top150FrontDesk.rpt")
    End Sub

    ''' <summary>
    ''' Successful searches by date and members-only logins.
    ''' </summary>
    Private Sub SuccessfulSearchesByDateToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles mnuSuccessfulSearchesByDateToolStripMenuItem2.Click
        WC_WPFApplicationHelper.GetReport("Referral_SuccessfulSearches.rpt")
    End Sub
    Private Sub MembersOnlyLoginsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuMembersOnlyLoginsToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Referral_MembersOnlyLogins.rpt")
    End Sub
    Private Sub TopLogoLinkMembersReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuTopLogoLinkMembersReportToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Event attendees report, opened from a second event menu group.
    ''' </summary>
    Private Sub EventAttendeesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventAttendeesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_EventsAndAttendess.rpt")
    End Sub
    Private Sub MonthlyCalendarSessionsOnlyReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Same Avery5383 badge file as NameBadgesAvery5383ToolStripMenuItem_Click.
    ''' </summary>
    Private Sub NameBadgesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNameBadgesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Events_NameBadge_Avery5383.rpt")
    End Sub
    ''' <summary>
    ''' Event sign-up information opens its own Events_ report.
    ''' </summary>
    Private Sub EventSignUpInformationToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuEventSignUpInformationToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Events_EventsSignUpsAndAttendence.rpt")
    End Sub
    ''' <summary>
    ''' Duplicate entry point for Events_EventsDisplayed.rpt, matching
    ''' EventsDisplayedToolStripMenuItem_Click.
    ''' </summary>
    Private Sub EventsDisplayedToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuEventsDisplayedToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Events_EventsDisplayed.rpt")
    End Sub
    ''' <summary>
    ''' Duplicate entry point for the holding-tank sign-ups report.
    ''' </summary>
    Private Sub HoldingTankSignUpsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuHoldingTankSignUpsToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Events_HTSignUpsAndAttendees.rpt")
    End Sub
    ''' <summary>
    ''' Duplicate entry point for the invoices-by-event-ID report.
    ''' </summary>
    Private Sub InvoicesByEventIDToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuInvoicesByEventIDToolStripMenuItem1.Click
        WC_WPFApplicationHelper.GetReport("Revenue_InvoicesEventIDParam.rpt")
    End Sub
    Private Sub DailyCalendarSessionsOnlyReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Affiliation types report under the AffCode_ prefix.
    ''' </summary>
    Private Sub AffiliationTypesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAffiliationTypesToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("AffCode_AffiliationType.rpt")
    End Sub
    ''' <summary>
    ''' The survey results item opens a Web_ file, while the responses-by-profile item below opens a
    ''' Survey_ file.
    ''' </summary>
    Private Sub SurveyResultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSurveyResultsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Web_SurveyResults.rpt")
    End Sub
    Private Sub SurveyResponsesByProfileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSurveyResponsesByProfileToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Survey_SurveyResponses.rpt")
    End Sub
    ''' <summary>
    ''' This report file name has no category prefix, unlike the others here.
    ''' </summary>
    Private Sub FUGAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFUGAToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("FUGA.rpt")
    End Sub
    ''' <summary>
    ''' Administration and audit reports. The three audit items each open a different ByDate audit
    ''' trail file: financial, general and per profile.
    ''' </summary>
    Private Sub UsersLoggedInToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUsersLoggedInToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Admin_UsersLoggedIn.rpt")
    End Sub
    Private Sub FinancialTransactionAuditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFinancialTransactionAuditToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Audit_FinancialAuditTrailByDate.rpt")
    End Sub
    Private Sub AuditTrailHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAuditTrailHistoryToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Audit_AuditTrailByDate.rpt")
    End Sub
    Private Sub AuditTrailForSpecifiedProfileIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuAuditTrailForSpecifiedProfileIDToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Audit_ProfileAuditTrailByDate.rpt")
    End Sub
    ''' <summary>
    ''' System users and role security rights reports.
    ''' </summary>
    Private Sub SystemUsersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSystemUsersToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Admin_SystemUsers.rpt")
    End Sub
    Private Sub UserRoleRightsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUserRoleRightsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Admin_RoleSecurityRights.rpt")
    End Sub
    ''' <summary>
    ''' Same file as MembersOnlyPasswordsWebPortalToolStripMenuItem_Click.
    ''' </summary>
    Private Sub WebPortalPasswordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuWebPortalPasswordsToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Admin_WebPortalPasswords.rpt")
    End Sub
    ''' <summary>
    ''' Database utilization report.
    ''' </summary>
    Private Sub DatabaseUtilizationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDatabaseUtilizationToolStripMenuItem.Click
        WC_WPFApplicationHelper.GetReport("Database_Utilization.rpt")
    End Sub
    ''' <summary>
    ''' Unlike the plain report handlers, this one wraps its call in Try/Catch. Any exception from
    ''' Report_ViewCustomReport is shown through DisplayErrorMessage instead of escaping the click
    ''' handler.
    ''' </summary>
    Private Sub CustomReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCustomReportsToolStripMenuItem.Click
        Try
            WC_WPFCommands.Report_ViewCustomReport()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            WC_WPFCommands.Report_ViewReport(CType(sender, System.Windows.Forms.OpenFileDialog).FileName, False, 0, False, False, True)
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each click constructs a new frmSummaryStatistics. Whether an already open tab is reused is
    ''' decided by AddWorkspaceTab, not here.
    ''' </summary>
    Private Sub SummaryStatisticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSummaryStatisticsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmSummaryStatistics)
    End Sub
    ''' <summary>
    ''' Two separate query tool entry points, Report_DataQueryTool and Report_DataQueryTool2, each
    ''' bound to its own menu item. Both are called through the type name.
    ''' </summary>
    Private Sub QueryToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuQueryToolToolStripMenuItem.Click
        WC_WPFCommands.Report_DataQueryTool()
    End Sub
    Private Sub QueryToolToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles mnuQueryToolToolStripMenuItem2.Click
        WC_WPFCommands.Report_DataQueryTool2()
    End Sub
    ''' <summary>
    ''' Opens the SQL writer through a WC_WPFCommands call made on the type.
    ''' </summary>
    Private Sub SQLWriterToolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSQLWriterToolToolStripMenuItem.Click
        WC_WPFCommands.Report_ViewSQLWriter()
    End Sub
    ''' <summary>
    ''' Report_ReportDesignerNewReport is called on a new WC_WPFCommands instance, while the other
    ''' WC_WPFCommands calls in this control go through the type name. The instance lives only for
    ''' this call.
    ''' </summary>
    Private Sub ReportWriterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuReportWriterToolStripMenuItem.Click
        Dim cmd As New WC_WPFCommands
        cmd.Report_ReportDesignerNewReport()
    End Sub
    ''' <summary>
    ''' The data dictionary opens as a workspace tab built from a new frmDataDictionary.
    ''' </summary>
    Private Sub DataDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDataDictionaryToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmDataDictionary)
    End Sub
    ''' <summary>
    ''' ShowDialog is modal: the menu click does not return until the download form is closed,
    ''' unlike the workspace tabs, which return immediately.
    ''' </summary>
    Private Sub DownloadLatestReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDownloadLatestReportsToolStripMenuItem.Click
        Dim frm As New frmReportDownload
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' The upload form is also shown modally, so the user has to close it before using the rest of
    ''' the window.
    ''' </summary>
    Private Sub UploadCustomReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUploadCustomReportToolStripMenuItem.Click
        Dim frm As New frmReportsUpload
        frm.ShowDialog()
    End Sub
    Private Sub BelbeNixMessengerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBelbeNixMessengerToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Communication tools: the mass mailer, message status, fax sending and fax status each open
    ''' as a new workspace tab instance.
    ''' </summary>
    Private Sub SendMassCommunicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSendMassCommunicationToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmMailer)
    End Sub
    Private Sub MessageStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMessageStatusToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmMessageStatus)
    End Sub
    Private Sub SendFaxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSendFaxToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmFax)
    End Sub
    Private Sub FaxStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuFaxStatusToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmFaxStatus)
    End Sub
    ''' <summary>
    ''' The address is plain string concatenation of WebRoot, WebsiteRootFolder and a path beginning
    ''' with "/", and no separator is inserted. Any slash between the first two parts has to come
    ''' from those values. The string is passed straight to Process.Start, and nothing here catches
    ''' exceptions from that call.
    ''' </summary>
    Private Sub IntegratingWebComponentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuIntegratingWebComponentsToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/SampleInlineFrameLinks.aspx")
    End Sub
    ''' <summary>
    ''' Launches IExplore.exe with the directory start page address as a quoted argument. Process
    ''' start failures are turned into warning messages instead of being thrown.
    ''' </summary>
    Private Sub MemberListingGenericToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuMemberListingGenericToolStripMenuItem.Click

        ' All start settings are prepared on a ProcessStartInfo before the launch, so the catch
        ' blocks can read FileName and Arguments back for their messages.
        Dim myProcess As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo
        myProcess.FileName = "IExplore.exe"
        ' Shell execution lets the bare executable name be resolved by the Windows shell rather
        ' than requiring a full path.
        myProcess.UseShellExecute = True
        myProcess.CreateNoWindow = True
        ' With ErrorDialog set, Windows can show its own error dialog to the user if the process
        ' cannot be started.
        myProcess.ErrorDialog = True

        ' The address is built between "~~" markers, so the whole value can be wrapped in quotes
        ' in one Replace call.
        Dim sArgs As String = "~~" & WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCDirectory/DirectoryStartPage.aspx~~"
        ' Every "~~" becomes a double-quote character. For example, ~~X/DirectoryStartPage.aspx~~
        ' becomes "X/DirectoryStartPage.aspx", which keeps the address as one argument even if it
        ' contains spaces.
        myProcess.Arguments = Replace(sArgs, "~~", ControlChars.Quote)


        ' Catch blocks are tested in order, so Win32Exception has to come before the general
        ' Exception block or it would never be reached.
        Try
            System.Diagnostics.Process.Start(myProcess)
        Catch ex As System.ComponentModel.Win32Exception
            ' NativeErrorCode 2 gets the "File Not Found" message and 5 gets the "Security
            ' Exception" message. Any other code falls through to the generic message. All three
            ' include the executable, the arguments and the exception text.
            If ex.NativeErrorCode = 2 Then
                WC_WPFDisplayMessage.DisplayWarningMessage("File Not Found:" & vbNewLine & "File:  " & myProcess.FileName & vbNewLine & "Args:  " & myProcess.Arguments & vbNewLine & ex.Message)
            ElseIf ex.NativeErrorCode = 5 Then
                WC_WPFDisplayMessage.DisplayWarningMessage("Security Exception:" & vbNewLine & "File:  " & myProcess.FileName & vbNewLine & "Args:  " & myProcess.Arguments & vbNewLine & ex.Message)
            Else
                WC_WPFDisplayMessage.DisplayWarningMessage("File:  " & myProcess.FileName & vbNewLine & "Args:  " & myProcess.Arguments & vbNewLine & ex.Message)
            End If
        Catch ex As Exception
            ' Any failure that is not a Win32Exception goes through DisplayErrorMessage rather
            ' than a warning.
            WC_WPFDisplayMessage.DisplayErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the web portal start page with the same WebRoot plus WebsiteRootFolder concatenation,
    ''' again without exception handling.
    ''' </summary>
    Private Sub BrowseWebPortalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBrowseWebPortalToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCPortal/PortalStartPage.aspx")
    End Sub
    ''' <summary>
    ''' Survey list page, built the same way as the other external web pages.
    ''' </summary>
    Private Sub SurveyListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSurveyListingToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCSurveys/SurveyList.aspx")
    End Sub
    ''' <summary>
    ''' This page is shown inside the application through WebBrowsing_ViewWebPageInApplication. Its
    ''' base path comes from GetWCPagesV12FolderPath_Secure on a new WC_SystemURLManager, not from
    ''' WebRoot and WebsiteRootFolder.
    ''' </summary>
    Private Sub FrontDeskReferralsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuFrontDeskReferralsToolStripMenuItem1.Click
        WC_WPFCommands.WebBrowsing_ViewWebPageInApplication(New WC_SystemURLManager().GetWCPagesV12FolderPath_Secure & "/WebClient/profile/frontdesk/index.aspx")
    End Sub
    ''' <summary>
    ''' Events start page, opened through Process.Start like the other external pages.
    ''' </summary>
    Private Sub EventsListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuEventsListingToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx")
    End Sub
    ''' <summary>
    ''' News search start page and, in the next handler, the news listing start page, both under
    ''' /WCPages/WCNews.
    ''' </summary>
    Private Sub NewsSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewsSearchToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCNews/NewsSearchStart.aspx")
    End Sub
    Private Sub NewsListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewsListingToolStripMenuItem.Click
        System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & WC_ApplicationManager.ApplicationInstance.WebsiteRootFolder & "/WCPages/WCNews/NewsListingStart.aspx")
    End Sub
    Private Sub WebFilesManagerToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub ArticleBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs)
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmArticlesBrowser)
    End Sub
    ''' <summary>
    ''' This is the article browser method bound through Handles. It constructs a new
    ''' frmArticlesBrowser on every click.
    ''' </summary>
    Private Sub ArticleBrowserToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles mnuArticleBrowserToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmArticlesBrowser)
    End Sub
    ''' <summary>
    ''' New article entry form, opened as its own workspace tab.
    ''' </summary>
    Private Sub NewArticleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewArticleToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmArticlesInsert)
    End Sub
    ''' <summary>
    ''' Alert browsing and new alert entry each open their own form type in a tab.
    ''' </summary>
    Private Sub AlertBrowserToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles mnuAlertBrowserToolStripMenuItem1.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAlertsBrowser)
    End Sub
    Private Sub NewAlertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuNewAlertToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmAlertsInsert)
    End Sub
    ''' <summary>
    ''' Business connect requests, banner ads and coupons each open a fresh form instance in the
    ''' workspace.
    ''' </summary>
    Private Sub BusinessConnectRequestsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBusinessConnectRequestsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmBusinessConnect)
    End Sub
    Private Sub BannerAdsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuBannerAdsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmBannerAds)
    End Sub
    Private Sub CouponsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCouponsToolStripMenuItem.Click
        WC_WPFApplicationHelper.AddWorkspaceTab(New frmCoupons)
    End Sub

#End Region


End Class
