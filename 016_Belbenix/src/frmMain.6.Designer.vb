Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents UserRoleRightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebPortalPasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QueryToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SQLWriterToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportWriterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadLatestReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadCustomReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BelbeNixMessengerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendMassCommunicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendFaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaxStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntegratingWebComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseDirectoryWebComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemberListingGenericToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseWebPortalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SurveyListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrontDeskReferralsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseCalendarWebComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventsListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrowseENewsWebComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsArticlesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticleBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewArticleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlertBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlertBrowserToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewAlertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusinessConnectRequestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BannerAdsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CouponsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreatePortalLoginsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailMergeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMailMergeTemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssociationInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
