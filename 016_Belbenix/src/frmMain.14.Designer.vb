Partial Class frmMain

    Inherits WC_WindowsForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ReferralsByDateToolStripMenuItem.Name = "ReferralsByDateToolStripMenuItem"
        Me.ReferralsByDateToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ReferralsByDateToolStripMenuItem.Text = "Referrals by Date"
        Me.ReferralsByTypeToolStripMenuItem.Name = "ReferralsByTypeToolStripMenuItem"
        Me.ReferralsByTypeToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.ReferralsByTypeToolStripMenuItem.Text = "Referrals by Type"
        Me.DirectoryExportToolStripMenuItem.Name = "DirectoryExportToolStripMenuItem"
        Me.DirectoryExportToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.DirectoryExportToolStripMenuItem.Text = "Directory Export"
        Me.MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem.Name = "MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem"
        Me.MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem.Text = "Member Dues Percentages by Number of Employees"
        Me.MembersNotSigningUpForEventsToolStripMenuItem.Name = "MembersNotSigningUpForEventsToolStripMenuItem"
        Me.MembersNotSigningUpForEventsToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MembersNotSigningUpForEventsToolStripMenuItem.Text = "Members Not Signing Up for Events"
        Me.MembershipDirectoryToolStripMenuItem.Name = "MembershipDirectoryToolStripMenuItem"
        Me.MembershipDirectoryToolStripMenuItem.Size = New System.Drawing.Size(389, 22)
        Me.MembershipDirectoryToolStripMenuItem.Text = "Membership Directory"
        '
        'SdsdToolStripMenuItem
        '
        Me.SdsdToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecutiveSummaryToolStripMenuItem, Me.ReferralsByDateRangeToolStripMenuItem, Me.CategoriesDisplayedByDateToolStripMenuItem, Me.ReferralReportForInvoiceBatchToolStripMenuItem, Me.SuccessfulSearchesByDateToolStripMenuItem1, Me.TopCategoriesReportToolStripMenuItem, Me.TopReferralsByTypeToolStripMenuItem, Me.TopNKeywordsToolStripMenuItem, Me.Top150DisplayedToolStripMenuItem, Me.Top150ClickedOnToolStripMenuItem, Me.Top150EMailedToolStripMenuItem, Me.Top150FrontMappedToolStripMenuItem, Me.Top150FrontDeskReferralsToolStripMenuItem, Me.MembersOnlyLoginsToolStripMenuItem, Me.SuccessfulSearchesByDateToolStripMenuItem, Me.SdsdToolStripMenuItem1, Me.DirectIndirectReferralsByDateRangeToolStripMenuItem})
        Me.SdsdToolStripMenuItem.Image = CType(resources.GetObject("SdsdToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SdsdToolStripMenuItem.Name = "SdsdToolStripMenuItem"
        Me.SdsdToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SdsdToolStripMenuItem.Text = "Referral Reports"
        '
        'ExecutiveSummaryToolStripMenuItem
        '
        Me.ExecutiveSummaryToolStripMenuItem.Image = CType(resources.GetObject("ExecutiveSummaryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExecutiveSummaryToolStripMenuItem.Name = "ExecutiveSummaryToolStripMenuItem"
        Me.ExecutiveSummaryToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ExecutiveSummaryToolStripMenuItem.Text = "Executive Summary"
        '
        'ReferralsByDateRangeToolStripMenuItem
        '
        Me.ReferralsByDateRangeToolStripMenuItem.Image = CType(resources.GetObject("ReferralsByDateRangeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReferralsByDateRangeToolStripMenuItem.Name = "ReferralsByDateRangeToolStripMenuItem"
        Me.ReferralsByDateRangeToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ReferralsByDateRangeToolStripMenuItem.Text = "Referrals by Date"
        '
        'CategoriesDisplayedByDateToolStripMenuItem
        '
        Me.CategoriesDisplayedByDateToolStripMenuItem.Name = "CategoriesDisplayedByDateToolStripMenuItem"
        Me.CategoriesDisplayedByDateToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.CategoriesDisplayedByDateToolStripMenuItem.Text = "Selected Categories # of Times Displayed by Date"
        '
        'ReferralReportForInvoiceBatchToolStripMenuItem
        '
        Me.ReferralReportForInvoiceBatchToolStripMenuItem.Name = "ReferralReportForInvoiceBatchToolStripMenuItem"
        Me.ReferralReportForInvoiceBatchToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ReferralReportForInvoiceBatchToolStripMenuItem.Text = "Referral Report for Invoice Batch"
        '
        'SuccessfulSearchesByDateToolStripMenuItem1
        '
        Me.SuccessfulSearchesByDateToolStripMenuItem1.Name = "SuccessfulSearchesByDateToolStripMenuItem1"
        Me.SuccessfulSearchesByDateToolStripMenuItem1.Size = New System.Drawing.Size(362, 22)
        Me.SuccessfulSearchesByDateToolStripMenuItem1.Text = "Referral Report for Statements"
        '
        'TopCategoriesReportToolStripMenuItem
        '
        Me.TopCategoriesReportToolStripMenuItem.Name = "TopCategoriesReportToolStripMenuItem"
        Me.TopCategoriesReportToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.TopCategoriesReportToolStripMenuItem.Text = "Top Categories Report"
        '
        'TopReferralsByTypeToolStripMenuItem
        '
        Me.TopReferralsByTypeToolStripMenuItem.Name = "TopReferralsByTypeToolStripMenuItem"
        Me.TopReferralsByTypeToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.TopReferralsByTypeToolStripMenuItem.Text = "Top  Referrals by Type"
        '
        'TopNKeywordsToolStripMenuItem
        '
        Me.TopNKeywordsToolStripMenuItem.Name = "TopNKeywordsToolStripMenuItem"
        Me.TopNKeywordsToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.TopNKeywordsToolStripMenuItem.Text = "Top N Keywords"
        '
        'Top150DisplayedToolStripMenuItem
        '
        Me.Top150DisplayedToolStripMenuItem.Name = "Top150DisplayedToolStripMenuItem"
        Me.Top150DisplayedToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.Top150DisplayedToolStripMenuItem.Text = "Top 150 Displayed"
        '
        'Top150ClickedOnToolStripMenuItem
        '
        Me.Top150ClickedOnToolStripMenuItem.Name = "Top150ClickedOnToolStripMenuItem"
        Me.Top150ClickedOnToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.Top150ClickedOnToolStripMenuItem.Text = "Top 150 Clicked On"
        '
        'Top150EMailedToolStripMenuItem
        '
        Me.Top150EMailedToolStripMenuItem.Name = "Top150EMailedToolStripMenuItem"
        Me.Top150EMailedToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.Top150EMailedToolStripMenuItem.Text = "Top 150 E-Mailed"
        '
        'Top150FrontMappedToolStripMenuItem
        '
        Me.Top150FrontMappedToolStripMenuItem.Name = "Top150FrontMappedToolStripMenuItem"
        Me.Top150FrontMappedToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.Top150FrontMappedToolStripMenuItem.Text = "Top 150 Mapped"
        '
        'Top150FrontDeskReferralsToolStripMenuItem
        '
        Me.Top150FrontDeskReferralsToolStripMenuItem.Name = "Top150FrontDeskReferralsToolStripMenuItem"
        Me.Top150FrontDeskReferralsToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.Top150FrontDeskReferralsToolStripMenuItem.Text = "Top 150 Front Desk Referrals"
        '
        'MembersOnlyLoginsToolStripMenuItem
        '
        Me.MembersOnlyLoginsToolStripMenuItem.Name = "MembersOnlyLoginsToolStripMenuItem"
        Me.MembersOnlyLoginsToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersOnlyLoginsToolStripMenuItem.Text = "Members Only Logins"
        '
        'SuccessfulSearchesByDateToolStripMenuItem
        '
        Me.SuccessfulSearchesByDateToolStripMenuItem.Name = "SuccessfulSearchesByDateToolStripMenuItem"
        Me.SuccessfulSearchesByDateToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.SuccessfulSearchesByDateToolStripMenuItem.Text = "Successful Searches by Date"
        '
        'SdsdToolStripMenuItem1
        '
        Me.SdsdToolStripMenuItem1.Name = "SdsdToolStripMenuItem1"
        Me.SdsdToolStripMenuItem1.Size = New System.Drawing.Size(362, 22)
        Me.SdsdToolStripMenuItem1.Text = "UnSuccessful Searches by Date"
        '
        'DirectIndirectReferralsByDateRangeToolStripMenuItem
        '
        Me.DirectIndirectReferralsByDateRangeToolStripMenuItem.Name = "DirectIndirectReferralsByDateRangeToolStripMenuItem"
        Me.DirectIndirectReferralsByDateRangeToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.DirectIndirectReferralsByDateRangeToolStripMenuItem.Text = "Direct/Indirect Referrals By Date Range"
        '
        'ContactReportsToolStripMenuItem
        '
        Me.ContactReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactListingToolStripMenuItem, Me.ContactSinceToolStripMenuItem, Me.MembersProspectsContactsToolStripMenuItem, Me.SalesProspectsToolStripMenuItem})
        Me.ContactReportsToolStripMenuItem.Image = CType(resources.GetObject("ContactReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContactReportsToolStripMenuItem.Name = "ContactReportsToolStripMenuItem"
        Me.ContactReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ContactReportsToolStripMenuItem.Text = "Contact Reports"
        '
        'ContactListingToolStripMenuItem
        '
        Me.ContactListingToolStripMenuItem.Name = "ContactListingToolStripMenuItem"
        Me.ContactListingToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ContactListingToolStripMenuItem.Text = "Contact Listing"
        '
        'ContactSinceToolStripMenuItem
        '
        Me.ContactSinceToolStripMenuItem.Name = "ContactSinceToolStripMenuItem"
        Me.ContactSinceToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ContactSinceToolStripMenuItem.Text = "Contact Since"
        '
        'MembersProspectsContactsToolStripMenuItem
        '
        Me.MembersProspectsContactsToolStripMenuItem.Name = "MembersProspectsContactsToolStripMenuItem"
        Me.MembersProspectsContactsToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.MembersProspectsContactsToolStripMenuItem.Text = "Members - Prospects Contacts"
        '
        'SalesProspectsToolStripMenuItem
        '
        Me.SalesProspectsToolStripMenuItem.Name = "SalesProspectsToolStripMenuItem"
        Me.SalesProspectsToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesProspectsToolStripMenuItem.Text = "Sales Prospects"
        '
        'TaskReportsToolStripMenuItem
        '
        Me.TaskReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaskListingToolStripMenuItem, Me.TasksByProfileToolStripMenuItem, Me.ProjectStatusToolStripMenuItem, Me.ProjectBudgetVsActualToolStripMenuItem})
        Me.TaskReportsToolStripMenuItem.Image = CType(resources.GetObject("TaskReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TaskReportsToolStripMenuItem.Name = "TaskReportsToolStripMenuItem"
        Me.TaskReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TaskReportsToolStripMenuItem.Text = "Task Reports"
        '
        'TaskListingToolStripMenuItem
        '
        Me.TaskListingToolStripMenuItem.Name = "TaskListingToolStripMenuItem"
        Me.TaskListingToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.TaskListingToolStripMenuItem.Text = "Task Listing"
        '
        'TasksByProfileToolStripMenuItem
        '
        Me.TasksByProfileToolStripMenuItem.Name = "TasksByProfileToolStripMenuItem"
        Me.TasksByProfileToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.TasksByProfileToolStripMenuItem.Text = "Tasks By Profile"
        '
        'ProjectStatusToolStripMenuItem
        '
        Me.ProjectStatusToolStripMenuItem.Name = "ProjectStatusToolStripMenuItem"
        Me.ProjectStatusToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ProjectStatusToolStripMenuItem.Text = "Project Status"
        '
        'ProjectBudgetVsActualToolStripMenuItem
        '
        Me.ProjectBudgetVsActualToolStripMenuItem.Name = "ProjectBudgetVsActualToolStripMenuItem"
        Me.ProjectBudgetVsActualToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ProjectBudgetVsActualToolStripMenuItem.Text = "Project Budget Vs. Actual"
        '
        'EventReportsToolStripMenuItem
        '
        Me.EventReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintableCalenderToolStripMenuItem, Me.EventAttendeesByDateRangeToolStripMenuItem, Me.EventHistoryByTypeToolStripMenuItem, Me.AttendeeRosterForSingleEventToolStripMenuItem, Me.EventSignUpInformationToolStripMenuItem, Me.EventsDisplayedToolStripMenuItem, Me.TableAssignmentsToolStripMenuItem, Me.SponsorshipHistoryToolStripMenuItem, Me.SIngleEventRevenueDetailToolStripMenuItem, Me.SingleEventSponsorshipDetailsToolStripMenuItem, Me.SingleEventSurveyResponsesToolStripMenuItem, Me.Top5SponsorsToolStripMenuItem, Me.NameBadgesAvery5383ToolStripMenuItem, Me.NameBadgesAvery5395ToolStripMenuItem, Me.HoldingTankSignupsToolStripMenuItem})
        Me.EventReportsToolStripMenuItem.Image = CType(resources.GetObject("EventReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EventReportsToolStripMenuItem.Name = "EventReportsToolStripMenuItem"
        Me.EventReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.EventReportsToolStripMenuItem.Text = "Event Reports"
        '
        'PrintableCalenderToolStripMenuItem
        '
        Me.PrintableCalenderToolStripMenuItem.Name = "PrintableCalenderToolStripMenuItem"
        Me.PrintableCalenderToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.PrintableCalenderToolStripMenuItem.Text = "Printable Calendar"
        '
        'EventAttendeesByDateRangeToolStripMenuItem
        '
        Me.EventAttendeesByDateRangeToolStripMenuItem.Name = "EventAttendeesByDateRangeToolStripMenuItem"
        Me.EventAttendeesByDateRangeToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EventAttendeesByDateRangeToolStripMenuItem.Text = "Event Attendees by Date Range"
        '
        'EventHistoryByTypeToolStripMenuItem
        '
        Me.EventHistoryByTypeToolStripMenuItem.Name = "EventHistoryByTypeToolStripMenuItem"
        Me.EventHistoryByTypeToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EventHistoryByTypeToolStripMenuItem.Text = "Event History by Event Type"
        '
        'AttendeeRosterForSingleEventToolStripMenuItem
        '
        Me.AttendeeRosterForSingleEventToolStripMenuItem.Name = "AttendeeRosterForSingleEventToolStripMenuItem"
        Me.AttendeeRosterForSingleEventToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.AttendeeRosterForSingleEventToolStripMenuItem.Text = "Attendee Roster for Single Event"
        '
        'EventSignUpInformationToolStripMenuItem
        '
        Me.EventSignUpInformationToolStripMenuItem.Name = "EventSignUpInformationToolStripMenuItem"
        Me.EventSignUpInformationToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EventSignUpInformationToolStripMenuItem.Text = "Event Sign Up Information"
        '
        'EventsDisplayedToolStripMenuItem
        '
        Me.EventsDisplayedToolStripMenuItem.Name = "EventsDisplayedToolStripMenuItem"
        Me.EventsDisplayedToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EventsDisplayedToolStripMenuItem.Text = "Events Displayed"
        '
        'TableAssignmentsToolStripMenuItem
        '
        Me.TableAssignmentsToolStripMenuItem.Name = "TableAssignmentsToolStripMenuItem"
        Me.TableAssignmentsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.TableAssignmentsToolStripMenuItem.Text = "Table Assignments"
        '
        'SponsorshipHistoryToolStripMenuItem
        '
        Me.SponsorshipHistoryToolStripMenuItem.Name = "SponsorshipHistoryToolStripMenuItem"
        Me.SponsorshipHistoryToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.SponsorshipHistoryToolStripMenuItem.Text = "Sponsorship History"
        '
        'SIngleEventRevenueDetailToolStripMenuItem
        '
        Me.SIngleEventRevenueDetailToolStripMenuItem.Image = CType(resources.GetObject("SIngleEventRevenueDetailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SIngleEventRevenueDetailToolStripMenuItem.Name = "SIngleEventRevenueDetailToolStripMenuItem"
        Me.SIngleEventRevenueDetailToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.SIngleEventRevenueDetailToolStripMenuItem.Text = "Single Event Revenue Details"
        '
        'SingleEventSponsorshipDetailsToolStripMenuItem
        '
        Me.SingleEventSponsorshipDetailsToolStripMenuItem.Name = "SingleEventSponsorshipDetailsToolStripMenuItem"
        Me.SingleEventSponsorshipDetailsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.SingleEventSponsorshipDetailsToolStripMenuItem.Text = "Single Event Sponsorship Details"
        '
        'SingleEventSurveyResponsesToolStripMenuItem
        '
        Me.SingleEventSurveyResponsesToolStripMenuItem.Name = "SingleEventSurveyResponsesToolStripMenuItem"
        Me.SingleEventSurveyResponsesToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.SingleEventSurveyResponsesToolStripMenuItem.Text = "Single Event Survey Responses"
        '
        'Top5SponsorsToolStripMenuItem
        '
        Me.Top5SponsorsToolStripMenuItem.Name = "Top5SponsorsToolStripMenuItem"
        Me.Top5SponsorsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.Top5SponsorsToolStripMenuItem.Text = "Top 5 Sponsors"
        '
        'NameBadgesAvery5383ToolStripMenuItem
        '
        Me.NameBadgesAvery5383ToolStripMenuItem.Name = "NameBadgesAvery5383ToolStripMenuItem"
        Me.NameBadgesAvery5383ToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.NameBadgesAvery5383ToolStripMenuItem.Text = "Name Badges - Avery 5383"
        '
        'NameBadgesAvery5395ToolStripMenuItem
        '
        Me.NameBadgesAvery5395ToolStripMenuItem.Name = "NameBadgesAvery5395ToolStripMenuItem"
        Me.NameBadgesAvery5395ToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.NameBadgesAvery5395ToolStripMenuItem.Text = "Name Badges - Avery 5395"
        '
        'HoldingTankSignupsToolStripMenuItem
        '
        Me.HoldingTankSignupsToolStripMenuItem.Name = "HoldingTankSignupsToolStripMenuItem"
        Me.HoldingTankSignupsToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.HoldingTankSignupsToolStripMenuItem.Text = "Holding Tank Sign-ups"
        '
        'CommitteeReportsToolStripMenuItem
        '
        Me.CommitteeReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommitteeSummaryToolStripMenuItem, Me.CommitteeRosterToolStripMenuItem, Me.MeetingAttendanceSheetToolStripMenuItem, Me.CommitteeMeetingDetailsToolStripMenuItem})
        Me.CommitteeReportsToolStripMenuItem.Image = CType(resources.GetObject("CommitteeReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CommitteeReportsToolStripMenuItem.Name = "CommitteeReportsToolStripMenuItem"
        Me.CommitteeReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CommitteeReportsToolStripMenuItem.Text = "Committee Reports"
        '
        'CommitteeSummaryToolStripMenuItem
        '
        Me.CommitteeSummaryToolStripMenuItem.Name = "CommitteeSummaryToolStripMenuItem"
        Me.CommitteeSummaryToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CommitteeSummaryToolStripMenuItem.Text = "Committee Summary"
        '
        'CommitteeRosterToolStripMenuItem
        '
        Me.CommitteeRosterToolStripMenuItem.Image = CType(resources.GetObject("CommitteeRosterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CommitteeRosterToolStripMenuItem.Name = "CommitteeRosterToolStripMenuItem"
        Me.CommitteeRosterToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CommitteeRosterToolStripMenuItem.Text = "Committee Roster"
        '
        'MeetingAttendanceSheetToolStripMenuItem
        '
        Me.MeetingAttendanceSheetToolStripMenuItem.Name = "MeetingAttendanceSheetToolStripMenuItem"
        Me.MeetingAttendanceSheetToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.MeetingAttendanceSheetToolStripMenuItem.Text = "Meeting Attendance Sheet"
        '
        'CommitteeMeetingDetailsToolStripMenuItem
        '
        Me.CommitteeMeetingDetailsToolStripMenuItem.Name = "CommitteeMeetingDetailsToolStripMenuItem"
        Me.CommitteeMeetingDetailsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CommitteeMeetingDetailsToolStripMenuItem.Text = "Committee Meeting Details"
        '
        'RevenueReportsToolStripMenuItem
        '
        Me.RevenueReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountsReceivableReportsToolStripMenuItem, Me.InvoiceReportsToolStripMenuItem, Me.PaymentReportsToolStripMenuItem, Me.StatementReportsToolStripMenuItem, Me.BillingReportsToolStripMenuItem, Me.TransactionsReportsToolStripMenuItem, Me.RevenueByTypeToolStripMenuItem, Me.DuesVsNonDuesRevenueToolStripMenuItem, Me.DuesBilledAndPaidByDueDateToolStripMenuItem, Me.TwoYearComparisonOfRevenueInvoicedToolStripMenuItem, Me.BatchByPaymentTypeToolStripMenuItem, Me.BatchByProductToolStripMenuItem, Me.InvoicesBilledAndPaidByMonthToolStripMenuItem, Me.NewMemberIncomeToolStripMenuItem, Me.DeferredRevenueRecognitionToolStripMenuItem, Me.DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem, Me.DeferredRevenueRecognitionPaymentBasedToolStripMenuItem, Me.SalesByUserToolStripMenuItem, Me.CrossTabToolStripMenuItem, Me.PledgeReportsToolStripMenuItem})
        Me.RevenueReportsToolStripMenuItem.Image = CType(resources.GetObject("RevenueReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RevenueReportsToolStripMenuItem.Name = "RevenueReportsToolStripMenuItem"
        Me.RevenueReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.RevenueReportsToolStripMenuItem.Text = "Revenue Reports"
        '
        'AccountsReceivableReportsToolStripMenuItem
        '
        Me.AccountsReceivableReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountsReceivableSummaryToolStripMenuItem, Me.AccountsReceivableSummaryByProfileToolStripMenuItem, Me.AgingOverviewToolStripMenuItem, Me.AgingByProfileToolStripMenuItem, Me.AgingByRevenueItemAllOpenInvoicesToolStripMenuItem, Me.AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem, Me.AgingDetailsToolStripMenuItem, Me.CollectionsReportToolStripMenuItem, Me.PrePaysToolStripMenuItem, Me.UnappliedPaymentsOutstandingToolStripMenuItem})
        Me.AccountsReceivableReportsToolStripMenuItem.Name = "AccountsReceivableReportsToolStripMenuItem"
        Me.AccountsReceivableReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.AccountsReceivableReportsToolStripMenuItem.Text = "Accounts Receivable Reports"
        '
        'AccountsReceivableSummaryToolStripMenuItem
        '
        Me.AccountsReceivableSummaryToolStripMenuItem.Image = CType(resources.GetObject("AccountsReceivableSummaryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AccountsReceivableSummaryToolStripMenuItem.Name = "AccountsReceivableSummaryToolStripMenuItem"
        Me.AccountsReceivableSummaryToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AccountsReceivableSummaryToolStripMenuItem.Text = "Accounts Receivable Summary"
        '
        'AccountsReceivableSummaryByProfileToolStripMenuItem
        '
        Me.AccountsReceivableSummaryByProfileToolStripMenuItem.Name = "AccountsReceivableSummaryByProfileToolStripMenuItem"
        Me.AccountsReceivableSummaryByProfileToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AccountsReceivableSummaryByProfileToolStripMenuItem.Text = "Accounts Receivable Summary By Profile"
        '
        'AgingOverviewToolStripMenuItem
        '
        Me.AgingOverviewToolStripMenuItem.Name = "AgingOverviewToolStripMenuItem"
        Me.AgingOverviewToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AgingOverviewToolStripMenuItem.Text = "Aging Overview"
        '
        'AgingByProfileToolStripMenuItem
        '
        Me.AgingByProfileToolStripMenuItem.Name = "AgingByProfileToolStripMenuItem"
        Me.AgingByProfileToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AgingByProfileToolStripMenuItem.Text = "Aging By Profile"
        '
        'AgingByRevenueItemAllOpenInvoicesToolStripMenuItem
        '
        Me.AgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Name = "AgingByRevenueItemAllOpenInvoicesToolStripMenuItem"
        Me.AgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AgingByRevenueItemAllOpenInvoicesToolStripMenuItem.Text = "Aging by Revenue Item (All Open Invoices)"
        '
        'AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem
        '
        Me.AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Image = CType(resources.GetObject("AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Name = "AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem"
        Me.AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem.Text = "Aging by Revenue Item as of Specified Date"
        '
        'AgingDetailsToolStripMenuItem
        '
        Me.AgingDetailsToolStripMenuItem.Name = "AgingDetailsToolStripMenuItem"
        Me.AgingDetailsToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AgingDetailsToolStripMenuItem.Text = "Aging Details"
        '
        'CollectionsReportToolStripMenuItem
        '
        Me.CollectionsReportToolStripMenuItem.Name = "CollectionsReportToolStripMenuItem"
        Me.CollectionsReportToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CollectionsReportToolStripMenuItem.Text = "Collections Report"
        '
        'PrePaysToolStripMenuItem
        '
        Me.PrePaysToolStripMenuItem.Name = "PrePaysToolStripMenuItem"
        Me.PrePaysToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.PrePaysToolStripMenuItem.Text = "Pre-Pays"
        '
        'UnappliedPaymentsOutstandingToolStripMenuItem
        '
        Me.UnappliedPaymentsOutstandingToolStripMenuItem.Name = "UnappliedPaymentsOutstandingToolStripMenuItem"
        Me.UnappliedPaymentsOutstandingToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.UnappliedPaymentsOutstandingToolStripMenuItem.Text = "Unapplied Payments Outstanding"
        '
        'InvoiceReportsToolStripMenuItem
        '
        Me.InvoiceReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvoicesByDateRangeToolStripMenuItem, Me.InvoicesByCreationBatchToolStripMenuItem, Me.InvoicesByPostingBatchToolStripMenuItem, Me.InvoicesByInvoiceNumberToolStripMenuItem, Me.InvoicesByEventIDToolStripMenuItem, Me.OpenInvoicesByAgingPeriodToolStripMenuItem, Me.OpenInvoicesByProfileIDToolStripMenuItem, Me.InvoiceCreationLogAutoGenerateLogToolStripMenuItem})
        Me.InvoiceReportsToolStripMenuItem.Name = "InvoiceReportsToolStripMenuItem"
        Me.InvoiceReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.InvoiceReportsToolStripMenuItem.Text = "Invoice Reports"
        '
        'InvoicesByDateRangeToolStripMenuItem
        '
        Me.InvoicesByDateRangeToolStripMenuItem.Name = "InvoicesByDateRangeToolStripMenuItem"
        Me.InvoicesByDateRangeToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoicesByDateRangeToolStripMenuItem.Text = "Invoices By Date Range"
        '
        'InvoicesByCreationBatchToolStripMenuItem
        '
        Me.InvoicesByCreationBatchToolStripMenuItem.Name = "InvoicesByCreationBatchToolStripMenuItem"
        Me.InvoicesByCreationBatchToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoicesByCreationBatchToolStripMenuItem.Text = "Invoices By Creation Batch"
        '
        'InvoicesByPostingBatchToolStripMenuItem
        '
        Me.InvoicesByPostingBatchToolStripMenuItem.Name = "InvoicesByPostingBatchToolStripMenuItem"
        Me.InvoicesByPostingBatchToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoicesByPostingBatchToolStripMenuItem.Text = "Invoices By Posting Batch"
        '
        'InvoicesByInvoiceNumberToolStripMenuItem
        '
        Me.InvoicesByInvoiceNumberToolStripMenuItem.Name = "InvoicesByInvoiceNumberToolStripMenuItem"
        Me.InvoicesByInvoiceNumberToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoicesByInvoiceNumberToolStripMenuItem.Text = "Invoices By Invoice Number"
        '
        'InvoicesByEventIDToolStripMenuItem
        '
        Me.InvoicesByEventIDToolStripMenuItem.Name = "InvoicesByEventIDToolStripMenuItem"
        Me.InvoicesByEventIDToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoicesByEventIDToolStripMenuItem.Text = "Invoices By EventID"
        '
        'OpenInvoicesByAgingPeriodToolStripMenuItem
        '
        Me.OpenInvoicesByAgingPeriodToolStripMenuItem.Image = CType(resources.GetObject("OpenInvoicesByAgingPeriodToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenInvoicesByAgingPeriodToolStripMenuItem.Name = "OpenInvoicesByAgingPeriodToolStripMenuItem"
        Me.OpenInvoicesByAgingPeriodToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.OpenInvoicesByAgingPeriodToolStripMenuItem.Text = "Open Invoices By Aging Period"
        '
        'OpenInvoicesByProfileIDToolStripMenuItem
        '
        Me.OpenInvoicesByProfileIDToolStripMenuItem.Name = "OpenInvoicesByProfileIDToolStripMenuItem"
        Me.OpenInvoicesByProfileIDToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.OpenInvoicesByProfileIDToolStripMenuItem.Text = "Open Invoices By ProfileID"
        '
        'InvoiceCreationLogAutoGenerateLogToolStripMenuItem
        '
        Me.InvoiceCreationLogAutoGenerateLogToolStripMenuItem.Name = "InvoiceCreationLogAutoGenerateLogToolStripMenuItem"
        Me.InvoiceCreationLogAutoGenerateLogToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.InvoiceCreationLogAutoGenerateLogToolStripMenuItem.Text = "Invoice Creation Log (Auto Generate Log)"
        '
        'PaymentReportsToolStripMenuItem
        '
        Me.PaymentReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaymentTotalsToolStripMenuItem, Me.PaymentListingByDateToolStripMenuItem, Me.PaymentsProcessedToolStripMenuItem, Me.UnappliedPaymentsReceivedToolStripMenuItem, Me.UnappliedPaymentsOutstandingToolStripMenuItem1, Me.PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem, Me.CashReceiptsToolStripMenuItem, Me.CreditCardTransactionsToolStripMenuItem, Me.Top20ProfilesByPaymentsToolStripMenuItem, Me.HoldingTankPaymentsToolStripMenuItem})
        Me.PaymentReportsToolStripMenuItem.Name = "PaymentReportsToolStripMenuItem"
        Me.PaymentReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.PaymentReportsToolStripMenuItem.Text = "Payment Reports"
        '
        'PaymentTotalsToolStripMenuItem
        '
        Me.PaymentTotalsToolStripMenuItem.Name = "PaymentTotalsToolStripMenuItem"
        Me.PaymentTotalsToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.PaymentTotalsToolStripMenuItem.Text = "Payment Totals"
        '
        'PaymentListingByDateToolStripMenuItem
        '
        Me.PaymentListingByDateToolStripMenuItem.Name = "PaymentListingByDateToolStripMenuItem"
        Me.PaymentListingByDateToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.PaymentListingByDateToolStripMenuItem.Text = "Payment Listing by Date"
        '
        'PaymentsProcessedToolStripMenuItem
        '
        Me.PaymentsProcessedToolStripMenuItem.Name = "PaymentsProcessedToolStripMenuItem"
        Me.PaymentsProcessedToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.PaymentsProcessedToolStripMenuItem.Text = "Payments Processed"
        '
        'UnappliedPaymentsReceivedToolStripMenuItem
        '
        Me.UnappliedPaymentsReceivedToolStripMenuItem.Name = "UnappliedPaymentsReceivedToolStripMenuItem"
        Me.UnappliedPaymentsReceivedToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.UnappliedPaymentsReceivedToolStripMenuItem.Text = "Unapplied Payments Received"
        '
        'UnappliedPaymentsOutstandingToolStripMenuItem1
        '
        Me.UnappliedPaymentsOutstandingToolStripMenuItem1.Name = "UnappliedPaymentsOutstandingToolStripMenuItem1"
        Me.UnappliedPaymentsOutstandingToolStripMenuItem1.Size = New System.Drawing.Size(426, 22)
        Me.UnappliedPaymentsOutstandingToolStripMenuItem1.Text = "Unapplied Payments Outstanding"
        '
        'PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem
        '
        Me.PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Image = CType(resources.GetObject("PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Name = "PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem"
        Me.PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.PaymentsAndTheRevenueItemsTheyWereAppliedAgainstToolStripMenuItem.Text = "Payments and the Revenue Items They Were Applied Against"
        '
        'CashReceiptsToolStripMenuItem
        '
        Me.CashReceiptsToolStripMenuItem.Name = "CashReceiptsToolStripMenuItem"
        Me.CashReceiptsToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.CashReceiptsToolStripMenuItem.Text = "Cash Receipts"
        '
        'CreditCardTransactionsToolStripMenuItem
        '
        Me.CreditCardTransactionsToolStripMenuItem.Name = "CreditCardTransactionsToolStripMenuItem"
        Me.CreditCardTransactionsToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.CreditCardTransactionsToolStripMenuItem.Text = "Credit Card Transactions"
        '
        'Top20ProfilesByPaymentsToolStripMenuItem
        '
        Me.Top20ProfilesByPaymentsToolStripMenuItem.Name = "Top20ProfilesByPaymentsToolStripMenuItem"
        Me.Top20ProfilesByPaymentsToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.Top20ProfilesByPaymentsToolStripMenuItem.Text = "Top 20 Profiles by Payments"
        '
        'HoldingTankPaymentsToolStripMenuItem
        '
        Me.HoldingTankPaymentsToolStripMenuItem.Name = "HoldingTankPaymentsToolStripMenuItem"
        Me.HoldingTankPaymentsToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.HoldingTankPaymentsToolStripMenuItem.Text = "Holding Tank Payments"
        '
        'StatementReportsToolStripMenuItem
        '
        Me.StatementReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatementAllProfilesWithOpenInvoicesToolStripMenuItem, Me.StatementByProfileIDToolStripMenuItem})
        Me.StatementReportsToolStripMenuItem.Name = "StatementReportsToolStripMenuItem"
        Me.StatementReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.StatementReportsToolStripMenuItem.Text = "Statement Reports"
        '
        'StatementAllProfilesWithOpenInvoicesToolStripMenuItem
        '
        Me.StatementAllProfilesWithOpenInvoicesToolStripMenuItem.Name = "StatementAllProfilesWithOpenInvoicesToolStripMenuItem"
        Me.StatementAllProfilesWithOpenInvoicesToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.StatementAllProfilesWithOpenInvoicesToolStripMenuItem.Text = "Statement (All Profiles With Open Invoices)"
        '
        'StatementByProfileIDToolStripMenuItem
        '
        Me.StatementByProfileIDToolStripMenuItem.Name = "StatementByProfileIDToolStripMenuItem"
        Me.StatementByProfileIDToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.StatementByProfileIDToolStripMenuItem.Text = "Statement By ProfileID"
        '
        'BillingReportsToolStripMenuItem
        '
        Me.BillingReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnualBillingsByAnchorMonthToolStripMenuItem, Me.ProjectedBillingsForAllMonthsToolStripMenuItem, Me.BillingsForAllMonthsByRevenueItemToolStripMenuItem, Me.NewBillingRToolStripMenuItem})
        Me.BillingReportsToolStripMenuItem.Name = "BillingReportsToolStripMenuItem"
        Me.BillingReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.BillingReportsToolStripMenuItem.Text = "Billing Reports"
        '
        'AnnualBillingsByAnchorMonthToolStripMenuItem
        '
        Me.AnnualBillingsByAnchorMonthToolStripMenuItem.Name = "AnnualBillingsByAnchorMonthToolStripMenuItem"
        Me.AnnualBillingsByAnchorMonthToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.AnnualBillingsByAnchorMonthToolStripMenuItem.Text = "Annual Billings by Anchor Month"
        '
        'ProjectedBillingsForAllMonthsToolStripMenuItem
        '
        Me.ProjectedBillingsForAllMonthsToolStripMenuItem.Name = "ProjectedBillingsForAllMonthsToolStripMenuItem"
        Me.ProjectedBillingsForAllMonthsToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ProjectedBillingsForAllMonthsToolStripMenuItem.Text = "Projected Billings for All Months"
        '
        'BillingsForAllMonthsByRevenueItemToolStripMenuItem
        '
        Me.BillingsForAllMonthsByRevenueItemToolStripMenuItem.Image = CType(resources.GetObject("BillingsForAllMonthsByRevenueItemToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BillingsForAllMonthsByRevenueItemToolStripMenuItem.Name = "BillingsForAllMonthsByRevenueItemToolStripMenuItem"
        Me.BillingsForAllMonthsByRevenueItemToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.BillingsForAllMonthsByRevenueItemToolStripMenuItem.Text = "Billings for All Months by Revenue Item"
        '
        'NewBillingRToolStripMenuItem
        '
        Me.NewBillingRToolStripMenuItem.Name = "NewBillingRToolStripMenuItem"
        Me.NewBillingRToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.NewBillingRToolStripMenuItem.Text = "New Billing Records Created"
        '
        'TransactionsReportsToolStripMenuItem
        '
        Me.TransactionsReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TransactionsPostedByDebitCreditByBatchToolStripMenuItem, Me.PostedTransactionsForSelectedAccountToolStripMenuItem, Me.TransactionsByDebitCreditToolStripMenuItem, Me.TransactionsToolStripMenuItem, Me.AllTransactionsForAProfileToolStripMenuItem, Me.AdjustmentsByTypeToolStripMenuItem})
        Me.TransactionsReportsToolStripMenuItem.Name = "TransactionsReportsToolStripMenuItem"
        Me.TransactionsReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.TransactionsReportsToolStripMenuItem.Text = "Transactions Reports"
        '
        'TransactionsPostedByDebitCreditByBatchToolStripMenuItem
        '
        Me.TransactionsPostedByDebitCreditByBatchToolStripMenuItem.Name = "TransactionsPostedByDebitCreditByBatchToolStripMenuItem"
        Me.TransactionsPostedByDebitCreditByBatchToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.TransactionsPostedByDebitCreditByBatchToolStripMenuItem.Text = "Transactions Posted By Debit/Credit By Batch"
        '
        'PostedTransactionsForSelectedAccountToolStripMenuItem
        '
        Me.PostedTransactionsForSelectedAccountToolStripMenuItem.Name = "PostedTransactionsForSelectedAccountToolStripMenuItem"
        Me.PostedTransactionsForSelectedAccountToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.PostedTransactionsForSelectedAccountToolStripMenuItem.Text = "Transactions Posted for Selected Account"
        '
        'TransactionsByDebitCreditToolStripMenuItem
        '
        Me.TransactionsByDebitCreditToolStripMenuItem.Image = CType(resources.GetObject("TransactionsByDebitCreditToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TransactionsByDebitCreditToolStripMenuItem.Name = "TransactionsByDebitCreditToolStripMenuItem"
        Me.TransactionsByDebitCreditToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.TransactionsByDebitCreditToolStripMenuItem.Text = "Transactions By Debit/Credit (Posted or Unposted)"
        '
        'TransactionsToolStripMenuItem
        '
        Me.TransactionsToolStripMenuItem.Name = "TransactionsToolStripMenuItem"
        Me.TransactionsToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.TransactionsToolStripMenuItem.Text = "Unposted Transactions"
        '
        'AllTransactionsForAProfileToolStripMenuItem
        '
        Me.AllTransactionsForAProfileToolStripMenuItem.Name = "AllTransactionsForAProfileToolStripMenuItem"
        Me.AllTransactionsForAProfileToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.AllTransactionsForAProfileToolStripMenuItem.Text = "All Transactions for a Profile"
        '
        'AdjustmentsByTypeToolStripMenuItem
        '
        Me.AdjustmentsByTypeToolStripMenuItem.Name = "AdjustmentsByTypeToolStripMenuItem"
        Me.AdjustmentsByTypeToolStripMenuItem.Size = New System.Drawing.Size(363, 22)
        Me.AdjustmentsByTypeToolStripMenuItem.Text = "Adjustments by Type"
        '
        'RevenueByTypeToolStripMenuItem
        '
        Me.RevenueByTypeToolStripMenuItem.Image = CType(resources.GetObject("RevenueByTypeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RevenueByTypeToolStripMenuItem.Name = "RevenueByTypeToolStripMenuItem"
        Me.RevenueByTypeToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.RevenueByTypeToolStripMenuItem.Text = "Revenue By Type"
        '
        'DuesVsNonDuesRevenueToolStripMenuItem
        '
        Me.DuesVsNonDuesRevenueToolStripMenuItem.Name = "DuesVsNonDuesRevenueToolStripMenuItem"
        Me.DuesVsNonDuesRevenueToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.DuesVsNonDuesRevenueToolStripMenuItem.Text = "Dues Vs. Non-Dues Revenue"
        '
        'DuesBilledAndPaidByDueDateToolStripMenuItem
        '
        Me.DuesBilledAndPaidByDueDateToolStripMenuItem.Name = "DuesBilledAndPaidByDueDateToolStripMenuItem"
        Me.DuesBilledAndPaidByDueDateToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.DuesBilledAndPaidByDueDateToolStripMenuItem.Text = "Dues Billed And Paid By Due Date"
        '
        'TwoYearComparisonOfRevenueInvoicedToolStripMenuItem
        '
        Me.TwoYearComparisonOfRevenueInvoicedToolStripMenuItem.Name = "TwoYearComparisonOfRevenueInvoicedToolStripMenuItem"
        Me.TwoYearComparisonOfRevenueInvoicedToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.TwoYearComparisonOfRevenueInvoicedToolStripMenuItem.Text = "Two-Year Comparison of Revenue Invoiced"
        '
        'BatchByPaymentTypeToolStripMenuItem
        '
        Me.BatchByPaymentTypeToolStripMenuItem.Name = "BatchByPaymentTypeToolStripMenuItem"
        Me.BatchByPaymentTypeToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.BatchByPaymentTypeToolStripMenuItem.Text = "Batch by Payment Type"
        '
        'BatchByProductToolStripMenuItem
        '
        Me.BatchByProductToolStripMenuItem.Name = "BatchByProductToolStripMenuItem"
        Me.BatchByProductToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.BatchByProductToolStripMenuItem.Text = "Batch by Product"
        '
        'InvoicesBilledAndPaidByMonthToolStripMenuItem
        '
        Me.InvoicesBilledAndPaidByMonthToolStripMenuItem.Name = "InvoicesBilledAndPaidByMonthToolStripMenuItem"
        Me.InvoicesBilledAndPaidByMonthToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.InvoicesBilledAndPaidByMonthToolStripMenuItem.Text = "Invoices Billed And Paid By Month"
        '
        'NewMemberIncomeToolStripMenuItem
        '
        Me.NewMemberIncomeToolStripMenuItem.Image = CType(resources.GetObject("NewMemberIncomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewMemberIncomeToolStripMenuItem.Name = "NewMemberIncomeToolStripMenuItem"
        Me.NewMemberIncomeToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.NewMemberIncomeToolStripMenuItem.Text = "New Member Income"
        '
        'DeferredRevenueRecognitionToolStripMenuItem
        '
        Me.DeferredRevenueRecognitionToolStripMenuItem.Name = "DeferredRevenueRecognitionToolStripMenuItem"
        Me.DeferredRevenueRecognitionToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.DeferredRevenueRecognitionToolStripMenuItem.Text = "Deferred Revenue Recognition"
        '
        'DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem
        '
        Me.DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem.Name = "DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem"
        Me.DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.DeferredRevenueRecognitionInvoiceBasedToolStripMenuItem.Text = "Deferred Revenue Recognition (Invoice Based)"
        '
        'DeferredRevenueRecognitionPaymentBasedToolStripMenuItem
        '
        Me.DeferredRevenueRecognitionPaymentBasedToolStripMenuItem.Name = "DeferredRevenueRecognitionPaymentBasedToolStripMenuItem"
        Me.DeferredRevenueRecognitionPaymentBasedToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.DeferredRevenueRecognitionPaymentBasedToolStripMenuItem.Text = "Deferred Revenue Recognition (Payment Based)"
        '
        'SalesByUserToolStripMenuItem
        '
        Me.SalesByUserToolStripMenuItem.Name = "SalesByUserToolStripMenuItem"
        Me.SalesByUserToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.SalesByUserToolStripMenuItem.Text = "Sales By User"
        '
        'CrossTabToolStripMenuItem
        '
        Me.CrossTabToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilesAndRevenueItemsToolStripMenuItem})
        Me.CrossTabToolStripMenuItem.Name = "CrossTabToolStripMenuItem"
        Me.CrossTabToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.CrossTabToolStripMenuItem.Text = "Cross Tab"
        '
        'ProfilesAndRevenueItemsToolStripMenuItem
        '
        Me.ProfilesAndRevenueItemsToolStripMenuItem.Name = "ProfilesAndRevenueItemsToolStripMenuItem"
        Me.ProfilesAndRevenueItemsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ProfilesAndRevenueItemsToolStripMenuItem.Text = "Profiles and Revenue Items "
        '
        'PledgeReportsToolStripMenuItem
        '
        Me.PledgeReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PledgeCampaignTotalsToolStripMenuItem, Me.PledgesAndInvoicesPaymentsToolStripMenuItem})
        Me.PledgeReportsToolStripMenuItem.Name = "PledgeReportsToolStripMenuItem"
        Me.PledgeReportsToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.PledgeReportsToolStripMenuItem.Text = "Pledge Reports"
        '
        'PledgeCampaignTotalsToolStripMenuItem
        '
        Me.PledgeCampaignTotalsToolStripMenuItem.Name = "PledgeCampaignTotalsToolStripMenuItem"
        Me.PledgeCampaignTotalsToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.PledgeCampaignTotalsToolStripMenuItem.Text = "Pledge Campaign Totals"
        '
        'PledgesAndInvoicesPaymentsToolStripMenuItem
        '
        Me.PledgesAndInvoicesPaymentsToolStripMenuItem.Name = "PledgesAndInvoicesPaymentsToolStripMenuItem"
        Me.PledgesAndInvoicesPaymentsToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.PledgesAndInvoicesPaymentsToolStripMenuItem.Text = "Pledges And Invoices/Payments"
        '
        'SalesOpportunitiesToolStripMenuItem
        '
        Me.SalesOpportunitiesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesOpportunitiesCreatedToolStripMenuItem, Me.SalesOpportunitiesProjectedRevenueToolStripMenuItem, Me.SalesFunnelByIndividualToolStripMenuItem, Me.NewSinceStartDateBySalespersonToolStripMenuItem, Me.SalesProspectsToolStripMenuItem1})
        Me.SalesOpportunitiesToolStripMenuItem.Image = CType(resources.GetObject("SalesOpportunitiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalesOpportunitiesToolStripMenuItem.Name = "SalesOpportunitiesToolStripMenuItem"
        Me.SalesOpportunitiesToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SalesOpportunitiesToolStripMenuItem.Text = "Sales Opportunities"
        '
        'SalesOpportunitiesCreatedToolStripMenuItem
        '
        Me.SalesOpportunitiesCreatedToolStripMenuItem.Name = "SalesOpportunitiesCreatedToolStripMenuItem"
        Me.SalesOpportunitiesCreatedToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.SalesOpportunitiesCreatedToolStripMenuItem.Text = "Sales Opportunities Created"
        '
        'SalesOpportunitiesProjectedRevenueToolStripMenuItem
        '
        Me.SalesOpportunitiesProjectedRevenueToolStripMenuItem.Name = "SalesOpportunitiesProjectedRevenueToolStripMenuItem"
        Me.SalesOpportunitiesProjectedRevenueToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.SalesOpportunitiesProjectedRevenueToolStripMenuItem.Text = "Sales Opportunities - Projected Revenue"
        '
        'SalesFunnelByIndividualToolStripMenuItem
        '
        Me.SalesFunnelByIndividualToolStripMenuItem.Name = "SalesFunnelByIndividualToolStripMenuItem"
        Me.SalesFunnelByIndividualToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.SalesFunnelByIndividualToolStripMenuItem.Text = "Sales Funnel by Individual"
        '
        'NewSinceStartDateBySalespersonToolStripMenuItem
        '
        Me.NewSinceStartDateBySalespersonToolStripMenuItem.Name = "NewSinceStartDateBySalespersonToolStripMenuItem"
        Me.NewSinceStartDateBySalespersonToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.NewSinceStartDateBySalespersonToolStripMenuItem.Text = "New Since Start Date by Salesperson"
        '
        'SalesProspectsToolStripMenuItem1
        '
        Me.SalesProspectsToolStripMenuItem1.Name = "SalesProspectsToolStripMenuItem1"
        Me.SalesProspectsToolStripMenuItem1.Size = New System.Drawing.Size(307, 22)
        Me.SalesProspectsToolStripMenuItem1.Text = "Sales Prospects"
        '
        'WebReportToolStripMenuItem
        '
        Me.WebReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DirectoryToolStripMenuItem, Me.ReferralsToolStripMenuItem, Me.EventsToolStripMenuItem1, Me.CommunicationToolStripMenuItem1, Me.WebInputResultsToolStripMenuItem})
        Me.WebReportToolStripMenuItem.Image = CType(resources.GetObject("WebReportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebReportToolStripMenuItem.Name = "WebReportToolStripMenuItem"
        Me.WebReportToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WebReportToolStripMenuItem.Text = "Web Reports"
        '
        'DirectoryToolStripMenuItem
        '
        Me.DirectoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListingByCategoryToolStripMenuItem, Me.ListingsByMemberToolStripMenuItem, Me.MembersAndMainProfileToolStripMenuItem, Me.MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem, Me.CategoriesAndKeywordsToolStripMenuItem, Me.MembersOnlyPasswordsWebPortalToolStripMenuItem, Me.SuccessfullSearchesToolStripMenuItem, Me.UnsuccessfullSearchesToolStripMenuItem, Me.Top50KeywordsToolStripMenuItem})
        Me.DirectoryToolStripMenuItem.Name = "DirectoryToolStripMenuItem"
        Me.DirectoryToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DirectoryToolStripMenuItem.Text = "Directory"
        '
        'ListingByCategoryToolStripMenuItem
        '
        Me.ListingByCategoryToolStripMenuItem.Name = "ListingByCategoryToolStripMenuItem"
        Me.ListingByCategoryToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.ListingByCategoryToolStripMenuItem.Text = "Listing By Category"
        '
        'ListingsByMemberToolStripMenuItem
        '
        Me.ListingsByMemberToolStripMenuItem.Name = "ListingsByMemberToolStripMenuItem"
        Me.ListingsByMemberToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.ListingsByMemberToolStripMenuItem.Text = "Listings By Member"
        '
        'MembersAndMainProfileToolStripMenuItem
        '
        Me.MembersAndMainProfileToolStripMenuItem.Name = "MembersAndMainProfileToolStripMenuItem"
        Me.MembersAndMainProfileToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.MembersAndMainProfileToolStripMenuItem.Text = "Members And Main Profile"
        '
        'MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem
        '
        Me.MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem.Name = "MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem"
        Me.MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem.Text = "Members And All Profile Set To receive Communication"
        '
        'CategoriesAndKeywordsToolStripMenuItem
        '
        Me.CategoriesAndKeywordsToolStripMenuItem.Name = "CategoriesAndKeywordsToolStripMenuItem"
        Me.CategoriesAndKeywordsToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.CategoriesAndKeywordsToolStripMenuItem.Text = "Categories And Keywords"
        '
        'MembersOnlyPasswordsWebPortalToolStripMenuItem
        '
        Me.MembersOnlyPasswordsWebPortalToolStripMenuItem.Name = "MembersOnlyPasswordsWebPortalToolStripMenuItem"
        Me.MembersOnlyPasswordsWebPortalToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.MembersOnlyPasswordsWebPortalToolStripMenuItem.Text = "Members Only Passwords (Web Portal)"
        '
        'SuccessfullSearchesToolStripMenuItem
        '
        Me.SuccessfullSearchesToolStripMenuItem.Name = "SuccessfullSearchesToolStripMenuItem"
        Me.SuccessfullSearchesToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.SuccessfullSearchesToolStripMenuItem.Text = "Successful Searches"
        '
        'UnsuccessfullSearchesToolStripMenuItem
        '
        Me.UnsuccessfullSearchesToolStripMenuItem.Name = "UnsuccessfullSearchesToolStripMenuItem"
        Me.UnsuccessfullSearchesToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.UnsuccessfullSearchesToolStripMenuItem.Text = "Unsuccessful Searches"
        '
        'Top50KeywordsToolStripMenuItem
        '
        Me.Top50KeywordsToolStripMenuItem.Name = "Top50KeywordsToolStripMenuItem"
        Me.Top50KeywordsToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.Top50KeywordsToolStripMenuItem.Text = "Top N Keywords"
        '
        'ReferralsToolStripMenuItem
        '
        Me.ReferralsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecutiveSummaryReportToolStripMenuItem, Me.ReferralsByDateToolStripMenuItem1, Me.TopCategoriesToolStripMenuItem, Me.TopReferralsByTypeToolStripMenuItem1, Me.TopNKeywordsToolStripMenuItem1, Me.Top150MembersDisplayedToolStripMenuItem, Me.Top150MembersClickedOnToolStripMenuItem, Me.Top150MembersEmailedToolStripMenuItem, Me.Top150MembersMappedToolStripMenuItem, Me.Top150MembersFrontDeskToolStripMenuItem, Me.SuccessfulSearchesByDateToolStripMenuItem2, Me.MembersOnlyLoginsToolStripMenuItem1, Me.TopLogoLinkMembersReportToolStripMenuItem})
        Me.ReferralsToolStripMenuItem.Name = "ReferralsToolStripMenuItem"
        Me.ReferralsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ReferralsToolStripMenuItem.Text = "Referrals"
        '
        'ExecutiveSummaryReportToolStripMenuItem
        '
        Me.ExecutiveSummaryReportToolStripMenuItem.Name = "ExecutiveSummaryReportToolStripMenuItem"
        Me.ExecutiveSummaryReportToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ExecutiveSummaryReportToolStripMenuItem.Text = "Executive Summary Report"
        '
        'ReferralsByDateToolStripMenuItem1
        '
        Me.ReferralsByDateToolStripMenuItem1.Name = "ReferralsByDateToolStripMenuItem1"
        Me.ReferralsByDateToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.ReferralsByDateToolStripMenuItem1.Text = "Referrals By Date"
        '
        'TopCategoriesToolStripMenuItem
        '
        Me.TopCategoriesToolStripMenuItem.Name = "TopCategoriesToolStripMenuItem"
        Me.TopCategoriesToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.TopCategoriesToolStripMenuItem.Text = "Top Categories"
        '
        'TopReferralsByTypeToolStripMenuItem1
        '
        Me.TopReferralsByTypeToolStripMenuItem1.Name = "TopReferralsByTypeToolStripMenuItem1"
        Me.TopReferralsByTypeToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.TopReferralsByTypeToolStripMenuItem1.Text = "Top Referrals By Type"
        '
        'TopNKeywordsToolStripMenuItem1
        '
        Me.TopNKeywordsToolStripMenuItem1.Name = "TopNKeywordsToolStripMenuItem1"
        Me.TopNKeywordsToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.TopNKeywordsToolStripMenuItem1.Text = "Top N Keywords"
        '
        'Top150MembersDisplayedToolStripMenuItem
        '
        Me.Top150MembersDisplayedToolStripMenuItem.Name = "Top150MembersDisplayedToolStripMenuItem"
        Me.Top150MembersDisplayedToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.Top150MembersDisplayedToolStripMenuItem.Text = "Top 150 Members Displayed"
        '
        'Top150MembersClickedOnToolStripMenuItem
        '
        Me.Top150MembersClickedOnToolStripMenuItem.Name = "Top150MembersClickedOnToolStripMenuItem"
        Me.Top150MembersClickedOnToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.Top150MembersClickedOnToolStripMenuItem.Text = "Top 150 Members ""Clicked On"""
        '
        'Top150MembersEmailedToolStripMenuItem
        '
        Me.Top150MembersEmailedToolStripMenuItem.Name = "Top150MembersEmailedToolStripMenuItem"
        Me.Top150MembersEmailedToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.Top150MembersEmailedToolStripMenuItem.Text = "Top 150 Members Emailed"
        '
        'Top150MembersMappedToolStripMenuItem
        '
        Me.Top150MembersMappedToolStripMenuItem.Name = "Top150MembersMappedToolStripMenuItem"
        Me.Top150MembersMappedToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.Top150MembersMappedToolStripMenuItem.Text = "Top 150 Members Mapped"
        '
        'Top150MembersFrontDeskToolStripMenuItem
        '
        Me.Top150MembersFrontDeskToolStripMenuItem.Name = "Top150MembersFrontDeskToolStripMenuItem"
        Me.Top150MembersFrontDeskToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.Top150MembersFrontDeskToolStripMenuItem.Text = "Top 150 Members Front Desk"
        '
        'SuccessfulSearchesByDateToolStripMenuItem2
        '
        Me.SuccessfulSearchesByDateToolStripMenuItem2.Name = "SuccessfulSearchesByDateToolStripMenuItem2"
        Me.SuccessfulSearchesByDateToolStripMenuItem2.Size = New System.Drawing.Size(254, 22)
        Me.SuccessfulSearchesByDateToolStripMenuItem2.Text = "Successful Searches by Date"
        '
        'MembersOnlyLoginsToolStripMenuItem1
        '
        Me.MembersOnlyLoginsToolStripMenuItem1.Name = "MembersOnlyLoginsToolStripMenuItem1"
        Me.MembersOnlyLoginsToolStripMenuItem1.Size = New System.Drawing.Size(254, 22)
        Me.MembersOnlyLoginsToolStripMenuItem1.Text = "Members Only Logins"
        '
        'TopLogoLinkMembersReportToolStripMenuItem
        '
        Me.TopLogoLinkMembersReportToolStripMenuItem.Name = "TopLogoLinkMembersReportToolStripMenuItem"
        Me.TopLogoLinkMembersReportToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.TopLogoLinkMembersReportToolStripMenuItem.Text = "Top Logo Link Members Report"
        '
        'EventsToolStripMenuItem1
        '
        Me.EventsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventAttendeesToolStripMenuItem, Me.NameBadgesToolStripMenuItem, Me.EventSignUpInformationToolStripMenuItem1, Me.EventsDisplayedToolStripMenuItem1, Me.HoldingTankSignUpsToolStripMenuItem1, Me.InvoicesByEventIDToolStripMenuItem1})
        Me.EventsToolStripMenuItem1.Name = "EventsToolStripMenuItem1"
        Me.EventsToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.EventsToolStripMenuItem1.Text = "Events"
        '
        'EventAttendeesToolStripMenuItem
        '
        Me.EventAttendeesToolStripMenuItem.Name = "EventAttendeesToolStripMenuItem"
        Me.EventAttendeesToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EventAttendeesToolStripMenuItem.Text = "Event Attendees"
        '
        'NameBadgesToolStripMenuItem
        '
        Me.NameBadgesToolStripMenuItem.Name = "NameBadgesToolStripMenuItem"
        Me.NameBadgesToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NameBadgesToolStripMenuItem.Text = "Name Badges"
        '
        'EventSignUpInformationToolStripMenuItem1
        '
        Me.EventSignUpInformationToolStripMenuItem1.Name = "EventSignUpInformationToolStripMenuItem1"
        Me.EventSignUpInformationToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.EventSignUpInformationToolStripMenuItem1.Text = "Event Sign Up Information"
        '
        'EventsDisplayedToolStripMenuItem1
        '
        Me.EventsDisplayedToolStripMenuItem1.Name = "EventsDisplayedToolStripMenuItem1"
        Me.EventsDisplayedToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.EventsDisplayedToolStripMenuItem1.Text = "Events Displayed"
        '
        'HoldingTankSignUpsToolStripMenuItem1
        '
        Me.HoldingTankSignUpsToolStripMenuItem1.Name = "HoldingTankSignUpsToolStripMenuItem1"
        Me.HoldingTankSignUpsToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.HoldingTankSignUpsToolStripMenuItem1.Text = "Holding Tank Sign Ups"
        '
        'InvoicesByEventIDToolStripMenuItem1
        '
        Me.InvoicesByEventIDToolStripMenuItem1.Name = "InvoicesByEventIDToolStripMenuItem1"
        Me.InvoicesByEventIDToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.InvoicesByEventIDToolStripMenuItem1.Text = "Invoices By Event ID"
        '
        'CommunicationToolStripMenuItem1
        '
        Me.CommunicationToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AffiliationTypesToolStripMenuItem, Me.SurveyResultsToolStripMenuItem, Me.SurveyResponsesByProfileToolStripMenuItem})
        Me.CommunicationToolStripMenuItem1.Name = "CommunicationToolStripMenuItem1"
        Me.CommunicationToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.CommunicationToolStripMenuItem1.Text = "Communication"
        '
        'AffiliationTypesToolStripMenuItem
        '
        Me.AffiliationTypesToolStripMenuItem.Name = "AffiliationTypesToolStripMenuItem"
        Me.AffiliationTypesToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.AffiliationTypesToolStripMenuItem.Text = "Affiliation Types"
        '
        'SurveyResultsToolStripMenuItem
        '
        Me.SurveyResultsToolStripMenuItem.Name = "SurveyResultsToolStripMenuItem"
        Me.SurveyResultsToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.SurveyResultsToolStripMenuItem.Text = "Survey Results"
        '
        'SurveyResponsesByProfileToolStripMenuItem
        '
        Me.SurveyResponsesByProfileToolStripMenuItem.Name = "SurveyResponsesByProfileToolStripMenuItem"
        Me.SurveyResponsesByProfileToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.SurveyResponsesByProfileToolStripMenuItem.Text = "Survey Responses (By Profile)"
        '
        'WebInputResultsToolStripMenuItem
        '
        Me.WebInputResultsToolStripMenuItem.Name = "WebInputResultsToolStripMenuItem"
        Me.WebInputResultsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.WebInputResultsToolStripMenuItem.Text = "Web Input Results"
        '
        'ExceptionReportsToolStripMenuItem
        '
        Me.ExceptionReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MembersWithoutAMainContactToolStripMenuItem, Me.MembersWithoutAnActiveDuesBillingToolStripMenuItem, Me.MembersWithoutAnActiveListingToolStripMenuItem, Me.MembersWithoutAnActiveWebListingToolStripMenuItem, Me.MembersWhoseMemberSinceDateJoinDateToolStripMenuItem, Me.NonMembersWITHActiveDuesBillingsToolStripMenuItem, Me.AccountCodeExceptionsToolStripMenuItem})
        Me.ExceptionReportsToolStripMenuItem.Image = CType(resources.GetObject("ExceptionReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExceptionReportsToolStripMenuItem.Name = "ExceptionReportsToolStripMenuItem"
        Me.ExceptionReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExceptionReportsToolStripMenuItem.Text = "Exception Reports"
        '
        'MembersWithoutAMainContactToolStripMenuItem
        '
        Me.MembersWithoutAMainContactToolStripMenuItem.Image = CType(resources.GetObject("MembersWithoutAMainContactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MembersWithoutAMainContactToolStripMenuItem.Name = "MembersWithoutAMainContactToolStripMenuItem"
        Me.MembersWithoutAMainContactToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersWithoutAMainContactToolStripMenuItem.Text = "Members Without a Main Contact"
        '
        'MembersWithoutAnActiveDuesBillingToolStripMenuItem
        '
        Me.MembersWithoutAnActiveDuesBillingToolStripMenuItem.Image = CType(resources.GetObject("MembersWithoutAnActiveDuesBillingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MembersWithoutAnActiveDuesBillingToolStripMenuItem.Name = "MembersWithoutAnActiveDuesBillingToolStripMenuItem"
        Me.MembersWithoutAnActiveDuesBillingToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersWithoutAnActiveDuesBillingToolStripMenuItem.Text = "Members Without an Active Dues Billing"
        '
        'MembersWithoutAnActiveListingToolStripMenuItem
        '
        Me.MembersWithoutAnActiveListingToolStripMenuItem.Image = CType(resources.GetObject("MembersWithoutAnActiveListingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MembersWithoutAnActiveListingToolStripMenuItem.Name = "MembersWithoutAnActiveListingToolStripMenuItem"
        Me.MembersWithoutAnActiveListingToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersWithoutAnActiveListingToolStripMenuItem.Text = "Members Without an Active Listing"
        '
        'MembersWithoutAnActiveWebListingToolStripMenuItem
        '
        Me.MembersWithoutAnActiveWebListingToolStripMenuItem.Image = CType(resources.GetObject("MembersWithoutAnActiveWebListingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MembersWithoutAnActiveWebListingToolStripMenuItem.Name = "MembersWithoutAnActiveWebListingToolStripMenuItem"
        Me.MembersWithoutAnActiveWebListingToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersWithoutAnActiveWebListingToolStripMenuItem.Text = "Members Without an Active Web Listing"
        '
        'MembersWhoseMemberSinceDateJoinDateToolStripMenuItem
        '
        Me.MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Image = CType(resources.GetObject("MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Name = "MembersWhoseMemberSinceDateJoinDateToolStripMenuItem"
        Me.MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.MembersWhoseMemberSinceDateJoinDateToolStripMenuItem.Text = "Members Whose MemberSince Date <> Join Date"
        '
        'NonMembersWITHActiveDuesBillingsToolStripMenuItem
        '
        Me.NonMembersWITHActiveDuesBillingsToolStripMenuItem.Image = CType(resources.GetObject("NonMembersWITHActiveDuesBillingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NonMembersWITHActiveDuesBillingsToolStripMenuItem.Name = "NonMembersWITHActiveDuesBillingsToolStripMenuItem"
        Me.NonMembersWITHActiveDuesBillingsToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.NonMembersWITHActiveDuesBillingsToolStripMenuItem.Text = "Non-Members WITH Active Dues Billings"
        '
        'AccountCodeExceptionsToolStripMenuItem
        '
        Me.AccountCodeExceptionsToolStripMenuItem.Name = "AccountCodeExceptionsToolStripMenuItem"
        Me.AccountCodeExceptionsToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.AccountCodeExceptionsToolStripMenuItem.Text = "Account Code Exceptions"
        '
        'AdminReportsToolStripMenuItem
        '
        Me.AdminReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsersLoggedInToolStripMenuItem, Me.FinancialTransactionAuditToolStripMenuItem, Me.AuditTrailHistoryToolStripMenuItem, Me.AuditTrailForSpecifiedProfileIDToolStripMenuItem, Me.SystemUsersToolStripMenuItem, Me.UserRoleRightsToolStripMenuItem, Me.WebPortalPasswordsToolStripMenuItem})
        Me.AdminReportsToolStripMenuItem.Image = CType(resources.GetObject("AdminReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdminReportsToolStripMenuItem.Name = "AdminReportsToolStripMenuItem"
        Me.AdminReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.AdminReportsToolStripMenuItem.Text = "Admin Reports"
        '
        'UsersLoggedInToolStripMenuItem
        '
        Me.UsersLoggedInToolStripMenuItem.Name = "UsersLoggedInToolStripMenuItem"
        Me.UsersLoggedInToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.UsersLoggedInToolStripMenuItem.Text = "Users Logged In"
    End Sub

End Class
