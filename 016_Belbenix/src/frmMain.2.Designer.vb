Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents MemberActivityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberRetentionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersAndMainProfilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberProspectLetterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersAndAllProfilesWhoReceiveCommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberInformationUpdateFormLetterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CategoriesAndKeywordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferralsByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferralsByTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirectoryExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberDuesPercentagesByNumberOfEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SdsdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecutiveSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferralsByDateRangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopCategoriesReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopReferralsByTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopNKeywordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150DisplayedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150ClickedOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150EMailedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150FrontMappedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150FrontDeskReferralsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersOnlyLoginsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuccessfulSearchesByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SdsdToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuccessfulSearchesByDateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersWithNumberOfEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactSinceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersProspectsContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesProspectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TasksByProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectBudgetVsActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintableCalenderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
