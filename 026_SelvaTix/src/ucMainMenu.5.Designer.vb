Imports BeltaNo

Partial Public Class ucMainMenu
    Inherits WC_UserControl
    Implements System.Windows.Markup.IComponentConnector

    Friend WithEvents mnuWebPortalCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuArticleTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuSalesOpportunityCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuSourceCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuLostReasonCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuProbabilityCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuWebContentCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuWebContentTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuAnnonymousWebInterestTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuEntityCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuEntityTypeToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuAffinityCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuAffinityTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuAffinityMemberTypeToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCouponCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCouponTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuECommerceCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuECommerceItemCategoriesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuECommerceToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuECommerceToolStripMenuItemCustomField As WC_MenuItem
    Friend WithEvents mnuECommerceShippingTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuECommerceOptionTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCECreditTypeCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCertificationTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCECreditTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuCertificationActivitySourcesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuBannerCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuBannerTypesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuVertAptAssocCodesToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuVertAptAssocProfileDesignationsToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuVertAptAssocOtherAssociationsToolStripMenuItem As WC_MenuItem
    Friend WithEvents sepBannerTypes As WC_MenuItem_Separator
    Friend WithEvents mnuCustomFieldsToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuNewCustomFieldToolStripMenuItem As WC_MenuItem
    Friend WithEvents mnuModifyCustomFieldsToolStripMenuItem As WC_MenuItem
    Friend WithEvents ReportsAdminToolStripMenuItem As WC_MenuItem
End Class
