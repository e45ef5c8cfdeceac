Partial Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

    Friend WithEvents mnuTaskBrowserToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCreateANewTaskToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepCreateANewTask As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuSelectProjectToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCreateNewProjectToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProjectTemplatesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProjectSummaryToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepTasksHelp As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuTasksHelpToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuEventsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSelectEventsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepSelectEvents As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCreateNewEventsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepCreateNewEvents As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuEventRequestCommunityEventsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepEventsHelp As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuEventsHelpToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCommitteesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSelectCommitteesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepSelectCommittees As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCreateNewCommitteeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepCommitteesHelp As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCommitteesHelpToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSelectInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem18 As BeltaNo.WC_MenuItem
    Friend WithEvents sepSelectPayments As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuCreateANewInvoiceToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAUtoGenerateInvoicesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuImportInvoiceToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAdjustmentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuGenerateOneTimeInvoiceForMultipleProfilesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAutoIncreaseDecreaseBillingItemsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCursorSystemWindowsFormsCursorsWaitCursorToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPricingCalculationsWebToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAutomaticRevenueCalculationsARCBETAToolStripMenuItem As BeltaNo.WC_MenuItem


End Class
