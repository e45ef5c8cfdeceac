Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents EventAttendeesByDateRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttendeeRosterForSingleEventToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventSignUpInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsDisplayedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableAssignmentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SponsorshipHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SIngleEventRevenueDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingleEventSponsorshipDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top5SponsorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameBadgesAvery5383ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameBadgesAvery5395ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HoldingTankSignupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteeReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteeSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteeRosterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeetingAttendanceSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommitteeMeetingDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevenueReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsReceivableReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsReceivableSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgingOverviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgingByProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgingByRevenueItemAllOpenInvoicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgingByRevenueItemAsOfSpecifiedDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgingDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrePaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnappliedPaymentsOutstandingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoiceReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByDateRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByCreationBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByPostingBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByInvoiceNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByEventIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenInvoicesByAgingPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenInvoicesByProfileIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoiceCreationLogAutoGenerateLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentListingByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
