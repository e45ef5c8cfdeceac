Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SurveyBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSurveyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ByAffiliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillingReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnualBillingsByAnchorMonthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectedBillingsForAllMonthsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillingsForAllMonthsByRevenueItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewBillingRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExactTargetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebContentManagementToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWebContentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditWebContentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirectIndirectReferralsByDateRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebInputResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents WebContentCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebContentTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersNotSigningUpForEventsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembershipDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingLabelsForEventAttendeesByDateRagneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseWebContentComponentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebFilesManagerToolStrip As ToolStripMenuItem
    Friend WithEvents ReferralReportForInvoiceBatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewHTMLContentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecutiveDashboardSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExceptionReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersWithoutAMainContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersWithoutAnActiveDuesBillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersWithoutAnActiveListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersWithoutAnActiveWebListingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
End Class
