Partial Class frmMain
    Inherits WC_WindowsForm

    Friend WithEvents ToolStripPanelCommonProfiles As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ToolStripCommonProfiles As System.Windows.Forms.ToolStrip
    Friend WithEvents lnkTrainingVideos As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRefreshMyNavigation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSupportRequest As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSupportCaseHistory As System.Windows.Forms.LinkLabel
    Friend WithEvents tpCommonTasks As System.Windows.Forms.TabPage
    Friend WithEvents toolstrippanelCommonTasks As System.Windows.Forms.ToolStripPanel
    Friend WithEvents toolstripCommonTasks As System.Windows.Forms.ToolStrip
    Friend WithEvents lnkLatestReleaseNotes As System.Windows.Forms.LinkLabel
    Friend WithEvents picboxMyNavigationHor As System.Windows.Forms.PictureBox
    Friend WithEvents picboxMyNavigationVert As System.Windows.Forms.PictureBox
    Friend WithEvents BudgetTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BudgetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListingTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsReceivableSummaryByProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents URLTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectStatusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidgetTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebTemplateManagerBETAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SocialNetworkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopulateUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BlogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewBlogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents URLManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualURLManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntityDomainsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VirtualURLManagementToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomainManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ManualRefundProcessingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdCampaignsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdCampaignsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdCampaignTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdCampaignAgreementTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnkQuickTaskView As System.Windows.Forms.LinkLabel
    Friend WithEvents txtQuickTaskId As System.Windows.Forms.TextBox
    Friend WithEvents pnlQuickTasks As System.Windows.Forms.Panel
    Friend WithEvents splitTasksContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdCampaignAgreementClassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
