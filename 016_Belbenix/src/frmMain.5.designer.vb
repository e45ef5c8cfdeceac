Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents MembersAndMainProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersAndAllProfileSetToReceiveCommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CategoriesAndKeywordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersOnlyPasswordsWebPortalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnsuccessfullSearchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuccessfullSearchesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top50KeywordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferralsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecutiveSummaryReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferralsByDateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopCategoriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopReferralsByTypeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopNKeywordsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150MembersDisplayedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150MembersClickedOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150MembersEmailedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150MembersMappedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Top150MembersFrontDeskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuccessfulSearchesByDateToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MembersOnlyLoginsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopLogoLinkMembersReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventAttendeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameBadgesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventSignUpInformationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsDisplayedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HoldingTankSignUpsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicesByEventIDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AffiliationTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SurveyResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SurveyResponsesByProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersLoggedInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinancialTransactionAuditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditTrailHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditTrailForSpecifiedProfileIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
