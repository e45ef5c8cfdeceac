Partial Class ucMainMenu
    Inherits BeltaNo.WC_UserControl
    Implements System.Windows.Markup.IComponentConnector

    Friend WithEvents mnuEmailTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuURLTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWidgetTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuMemberCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuMemberSourceToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuReferralTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCategoryCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuMemberActivityCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCommitteeTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuListingTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBenefitTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuContactCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuContactTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuTaskCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuTaskTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProjectTypeToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuProjectStatusToolStripMenuItem1 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem8 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuEventCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuEventTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueItemsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuRevenueGroupsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPaymentTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAdjustmentTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPaymentSourcesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAccountCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuClassTypeCodesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPledgeCampaignTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPledgeLevelsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuOptionalRevenueItemsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBudgetTypesToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBudgetToolStripMenuItem As BeltaNo.WC_MenuItem
End Class
