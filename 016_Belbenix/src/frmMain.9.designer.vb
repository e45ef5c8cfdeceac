Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripPanel1 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents MembersWhoseMemberSinceDateJoinDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonMembersWITHActiveDuesBillingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentTotalsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateEncryptedProfileIDsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BreakOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents URLPickerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntityCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntityTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AffinityCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AffinityTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountCodeExceptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AffinityMemberTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents CouponCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CouponTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents CollectionsReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents AnnonymousWebInterestTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator41 As ToolStripSeparator
    Friend WithEvents EventHistoryByTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CategoriesDisplayedByDateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesOpportunitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesOpportunitiesCreatedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesOpportunitiesProjectedRevenueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusSummaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LiveSupportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LiveSupportAdminToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As ToolStripSeparator
    Friend WithEvents ProjectSummaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostedTransactionsForSelectedAccountToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembersAndMainProfilesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TaosEasterEggToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MemberSegmentationToolStripMenuItem As ToolStripMenuItem
End Class
