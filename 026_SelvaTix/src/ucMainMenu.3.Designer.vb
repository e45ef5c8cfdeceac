Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

    Friend WithEvents mnuAdjustmentsByTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueByTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDuesVsNonDuesRevenueToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDuesBilledAndPaidByDueDateToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuTwoYearComparisonOfRevenueInvoicedToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBatchByPaymentTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBatchByProductToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuInvoicesBilledAndPaidByMonthToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewMemberIncomeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDeferredRevenueRecognitionToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDeferredRevenueRecognitionInvoiceBasedToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDeferredRevenueRecognitionPaymentBasedToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesByUserToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCrossTabToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProfilesAndRevenueItemsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPledgeReportsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPledgeCampaignTotalsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPledgesAndInvoicesPaymentsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesOpportunitiesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesOpportunitiesCreatedToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesOpportunitiesProjectedRevenueToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesFunnelByIndividualToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewSinceStartDateBySalespersonToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSalesProspectsToolStripMenuItem1 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWebReportToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDirectoryToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuListingByCategoryToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuListingsByMemberToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuMembersAndMainProfileToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuMembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCategoriesAndKeywordsToolStripMenuItem As BeltaNo.WC_MenuItem
End Class
