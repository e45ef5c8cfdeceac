Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl
    Implements System.Windows.Markup.IComponentConnector

    Friend WithEvents mnuAlertBrowserToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuAlertBrowserToolStripMenuItem1 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewAlertToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem3 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuSurveyBrowserToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewSurveyToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBusinessConnectRequestsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuBannerAdsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCouponsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuCreatePortalLoginsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuECommerceToolStripMenuItem1 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuECommerceItemsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuECommerceTransactionsToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuECommerceImportTrackingNumbersToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuExternalWebServiceUsersToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepExternalWebServiceUsers As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuContentManagementSystemLoginStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepContentManagementSystemLogin As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuJoinFormBuilderToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWebContentManagementToolStrip As BeltaNo.WC_MenuItem
    Friend WithEvents mnuEditWebContentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewHTMLContentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem7 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem10 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuNewWebContentToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWebFilesManagerToolStrip As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWebTemplateManagerBETAToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuWebInputToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuURLManagementToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuVirtualURLManagementToolStripMenuItem1 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuDomainManagementToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents sepURLManagement As BeltaNo.WC_MenuItem_Separator
    Friend WithEvents mnuSocialNetworkToolStripMenuItem As BeltaNo.WC_MenuItem
    Friend WithEvents mnuToolStripMenuItem5 As BeltaNo.WC_MenuItem
    Friend WithEvents mnuPopulateUsersToolStripMenuItem As BeltaNo.WC_MenuItem
End Class
