Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl
    
    Friend WithEvents mnuMembersWithoutAMainContactToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembersWithoutAnActiveDuesBillingToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembersWithoutAnActiveListingToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembersWithoutAnActiveWebListingToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembersWhoseMemberSinceDateJoinDateToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuNonMembersWITHActiveDuesBillingsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuAccountCodeExceptionsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuARBExceptionsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembershipLevelProfileStatusExceptionsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuMembershipLevelBillingRecordExceptionsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuAdminReportsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuFUGAToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuUsersLoggedInToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuFinancialTransactionAuditToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuAuditTrailHistoryToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuAuditTrailForSpecifiedProfileIDToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuSystemUsersToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuUserRoleRightsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuWebPortalPasswordsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuDatabaseUtilizationToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents sepWebPortalPasswords As BeltaNo.WC_MenuItem_Separator
    
    Friend WithEvents mnuCustomReportsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents sepCustomReports As BeltaNo.WC_MenuItem_Separator
    
    Friend WithEvents mnuQueryToolToolStripMenuItem2 As BeltaNo.WC_MenuItem
    
    Friend WithEvents sepQueryTool As BeltaNo.WC_MenuItem_Separator
    
    Friend WithEvents mnuToolStripMenuItem13 As BeltaNo.WC_MenuItem
    
    Friend WithEvents sepReportExplorer As BeltaNo.WC_MenuItem_Separator
    
    Friend WithEvents mnuSummaryStatisticsToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuQueryToolToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuSQLWriterToolToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuReportWriterToolStripMenuItem As BeltaNo.WC_MenuItem
    
    Friend WithEvents mnuDataDictionaryToolStripMenuItem As BeltaNo.WC_MenuItem
    
End Class
