Partial Public Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents ManageUsersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManageCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomFieldsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetPreferencesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownloadCoreDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EncryptionToolToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConnectionManagerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportProfileDataFromExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BustOutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GetQuickReportNameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProfileCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MemberCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContactCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TaskCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RevenueCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebPortalCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesOpportunityCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SourceCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LostReasonCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProbabilityCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RevenueItemsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PaymentTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdjustmentTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PaymentSourcesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AccountCodesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PledgeCampaignTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PledgeLevelsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionalRevenueItemsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArticleTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserRolesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserDashboardReportsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProfileStatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AffiliationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AffiliationTypesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents RelationTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PhoneTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddressTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MemberSourceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReferralTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CategoryCodesToolStripMenuItem As ToolStripMenuItem
End Class
