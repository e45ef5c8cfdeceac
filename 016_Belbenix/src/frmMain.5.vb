Partial Public Class frmMain
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        'FinancialTransactionAuditToolStripMenuItem
        Me.FinancialTransactionAuditToolStripMenuItem.Name = "FinancialTransactionAuditToolStripMenuItem"
        Me.FinancialTransactionAuditToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.FinancialTransactionAuditToolStripMenuItem.Text = "Financial Transaction Audit"
        'AuditTrailHistoryToolStripMenuItem
        Me.AuditTrailHistoryToolStripMenuItem.Image = CType(resources.GetObject("AuditTrailHistoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AuditTrailHistoryToolStripMenuItem.Name = "AuditTrailHistoryToolStripMenuItem"
        Me.AuditTrailHistoryToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AuditTrailHistoryToolStripMenuItem.Text = "Audit Trail History"
        'AuditTrailForSpecifiedProfileIDToolStripMenuItem
        Me.AuditTrailForSpecifiedProfileIDToolStripMenuItem.Name = "AuditTrailForSpecifiedProfileIDToolStripMenuItem"
        Me.AuditTrailForSpecifiedProfileIDToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AuditTrailForSpecifiedProfileIDToolStripMenuItem.Text = "Audit Trail for Specified ProfileID"
        'SystemUsersToolStripMenuItem
        Me.SystemUsersToolStripMenuItem.Name = "SystemUsersToolStripMenuItem"
        Me.SystemUsersToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.SystemUsersToolStripMenuItem.Text = "System Users"
        'UserRoleRightsToolStripMenuItem
        Me.UserRoleRightsToolStripMenuItem.Name = "UserRoleRightsToolStripMenuItem"
        Me.UserRoleRightsToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.UserRoleRightsToolStripMenuItem.Text = "User Role Rights"
        'WebPortalPasswordsToolStripMenuItem
        Me.WebPortalPasswordsToolStripMenuItem.Name = "WebPortalPasswordsToolStripMenuItem"
        Me.WebPortalPasswordsToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.WebPortalPasswordsToolStripMenuItem.Text = "Web Portal Passwords"
        'ToolStripSeparator21
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(215, 6)
        'CustomReportsToolStripMenuItem
        Me.CustomReportsToolStripMenuItem.Image = CType(resources.GetObject("CustomReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CustomReportsToolStripMenuItem.Name = "CustomReportsToolStripMenuItem"
        Me.CustomReportsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.CustomReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CustomReportsToolStripMenuItem.Text = "Custom Reports"
        'ToolStripSeparator44
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(215, 6)
        'ToolStripMenuItem13
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(218, 22)
        Me.ToolStripMenuItem13.Text = "Report Explorer (Beta)"
        'ToolStripSeparator36
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(215, 6)
        'SummaryStatisticsToolStripMenuItem
        Me.SummaryStatisticsToolStripMenuItem.Image = CType(resources.GetObject("SummaryStatisticsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SummaryStatisticsToolStripMenuItem.Name = "SummaryStatisticsToolStripMenuItem"
        Me.SummaryStatisticsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SummaryStatisticsToolStripMenuItem.Text = "Summary Statistics"
        'QueryToolToolStripMenuItem
        Me.QueryToolToolStripMenuItem.Image = CType(resources.GetObject("QueryToolToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QueryToolToolStripMenuItem.Name = "QueryToolToolStripMenuItem"
        Me.QueryToolToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.QueryToolToolStripMenuItem.Text = "Query Tool"
        'SQLWriterToolToolStripMenuItem
        Me.SQLWriterToolToolStripMenuItem.Image = CType(resources.GetObject("SQLWriterToolToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SQLWriterToolToolStripMenuItem.Name = "SQLWriterToolToolStripMenuItem"
        Me.SQLWriterToolToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SQLWriterToolToolStripMenuItem.Text = "SQL Writer Tool"
        'ReportWriterToolStripMenuItem
        Me.ReportWriterToolStripMenuItem.Image = CType(resources.GetObject("ReportWriterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReportWriterToolStripMenuItem.Name = "ReportWriterToolStripMenuItem"
        Me.ReportWriterToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ReportWriterToolStripMenuItem.Text = "Report Writer"
        'DataDictionaryToolStripMenuItem
        Me.DataDictionaryToolStripMenuItem.Image = CType(resources.GetObject("DataDictionaryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DataDictionaryToolStripMenuItem.Name = "DataDictionaryToolStripMenuItem"
        Me.DataDictionaryToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.DataDictionaryToolStripMenuItem.Text = "Data Dictionary"
        'ToolStripSeparator22
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(215, 6)
        'DownloadLatestReportsToolStripMenuItem
        Me.DownloadLatestReportsToolStripMenuItem.Image = CType(resources.GetObject("DownloadLatestReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DownloadLatestReportsToolStripMenuItem.Name = "DownloadLatestReportsToolStripMenuItem"
        Me.DownloadLatestReportsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.DownloadLatestReportsToolStripMenuItem.Text = "Download Latest Reports"
        'UploadCustomReportToolStripMenuItem
        Me.UploadCustomReportToolStripMenuItem.Image = CType(resources.GetObject("UploadCustomReportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UploadCustomReportToolStripMenuItem.Name = "UploadCustomReportToolStripMenuItem"
        Me.UploadCustomReportToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.UploadCustomReportToolStripMenuItem.Text = "Upload Custom Report"
        'CommunicationToolStripMenuItem
        Me.CommunicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BelbeNixMessengerToolStripMenuItem, Me.SendMassCommunicationToolStripMenuItem, Me.MessageStatusToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripSeparator38, Me.ExactTargetToolStripMenuItem, Me.ToolStripSeparator17, Me.SendFaxToolStripMenuItem, Me.FaxStatusToolStripMenuItem, Me.ToolStripSeparator40, Me.WebToolStripMenuItem, Me.ToolStripSeparator18, Me.WebContentManagementToolStrip, Me.WebFilesManagerToolStrip, Me.WebTemplateManagerBETAToolStripMenuItem, Me.WebInputToolStripMenuItem, Me.URLManagementToolStripMenuItem, Me.ToolStripSeparator4, Me.SocialNetworkToolStripMenuItem, Me.ToolStripSeparator47, Me.BlogToolStripMenuItem, Me.ToolStripSeparator19, Me.CapWizSyncToolStripMenuItem, Me.ToolStripSeparator45, Me.MailMergeToolStripMenuItem, Me.UpdateMailMergeTemplatesToolStripMenuItem, Me.ToolStripSeparator20, Me.HTMLEditorToolStripMenuItem, Me.URLPickerToolStripMenuItem})
        Me.CommunicationToolStripMenuItem.Name = "CommunicationToolStripMenuItem"
        Me.CommunicationToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.CommunicationToolStripMenuItem.Text = "&Communication"
        'BelbeNixMessengerToolStripMenuItem
        Me.BelbeNixMessengerToolStripMenuItem.Name = "BelbeNixMessengerToolStripMenuItem"
        Me.BelbeNixMessengerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.BelbeNixMessengerToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.BelbeNixMessengerToolStripMenuItem.Text = "BelbeNix Messenger"
        Me.BelbeNixMessengerToolStripMenuItem.Visible = False
        'SendMassCommunicationToolStripMenuItem
        Me.SendMassCommunicationToolStripMenuItem.Image = CType(resources.GetObject("SendMassCommunicationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendMassCommunicationToolStripMenuItem.Name = "SendMassCommunicationToolStripMenuItem"
        Me.SendMassCommunicationToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SendMassCommunicationToolStripMenuItem.Text = "Send Mass Communication"
        'MessageStatusToolStripMenuItem
        Me.MessageStatusToolStripMenuItem.Image = CType(resources.GetObject("MessageStatusToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MessageStatusToolStripMenuItem.Name = "MessageStatusToolStripMenuItem"
        Me.MessageStatusToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.MessageStatusToolStripMenuItem.Text = "Message Status"
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(279, 22)
        Me.ToolStripMenuItem6.Text = "Send Email"
        Me.ToolStripMenuItem6.Visible = False
        'ToolStripSeparator38
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(276, 6)
        Me.ToolStripSeparator38.Visible = False
        'ExactTargetToolStripMenuItem
        Me.ExactTargetToolStripMenuItem.Name = "ExactTargetToolStripMenuItem"
        Me.ExactTargetToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ExactTargetToolStripMenuItem.Text = "Exact Target"
        Me.ExactTargetToolStripMenuItem.Visible = False
        'ToolStripSeparator17
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(276, 6)
        'SendFaxToolStripMenuItem
        Me.SendFaxToolStripMenuItem.Image = CType(resources.GetObject("SendFaxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendFaxToolStripMenuItem.Name = "SendFaxToolStripMenuItem"
        Me.SendFaxToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SendFaxToolStripMenuItem.Text = "Send Fax"
        'FaxStatusToolStripMenuItem
        Me.FaxStatusToolStripMenuItem.Name = "FaxStatusToolStripMenuItem"
        Me.FaxStatusToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.FaxStatusToolStripMenuItem.Text = "Fax Status"
        'ToolStripSeparator40
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(276, 6)
        'WebToolStripMenuItem
        Me.WebToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntegratingWebComponentsToolStripMenuItem, Me.BrowseDirectoryWebComponentsToolStripMenuItem, Me.BrowseCalendarWebComponentsToolStripMenuItem, Me.BrowseENewsWebComponentsToolStripMenuItem, Me.BrowseWebContentComponentsToolStripMenuItem, Me.BrowseeCommerceToolStripMenuItem, Me.ToolStripMenuItem15, Me.ToolStripSeparator37, Me.NewsArticlesToolStripMenuItem, Me.AlertBrowserToolStripMenuItem, Me.ToolStripMenuItem3, Me.BusinessConnectRequestsToolStripMenuItem, Me.BannerAdsToolStripMenuItem, Me.CouponsToolStripMenuItem, Me.CreatePortalLoginsToolStripMenuItem, Me.ECommerceToolStripMenuItem1, Me.ExternalWebServiceUsersToolStripMenuItem})
        Me.WebToolStripMenuItem.Image = CType(resources.GetObject("WebToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebToolStripMenuItem.Name = "WebToolStripMenuItem"
        Me.WebToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.WebToolStripMenuItem.Text = "Web"
        'IntegratingWebComponentsToolStripMenuItem
        Me.IntegratingWebComponentsToolStripMenuItem.Name = "IntegratingWebComponentsToolStripMenuItem"
        Me.IntegratingWebComponentsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.IntegratingWebComponentsToolStripMenuItem.Text = "Integrating Web Components"
        Me.IntegratingWebComponentsToolStripMenuItem.Visible = False
        'BrowseDirectoryWebComponentsToolStripMenuItem
        Me.BrowseDirectoryWebComponentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemberListingGenericToolStripMenuItem, Me.BrowseWebPortalToolStripMenuItem, Me.SurveyListingToolStripMenuItem, Me.FrontDeskReferralsToolStripMenuItem1})
        Me.BrowseDirectoryWebComponentsToolStripMenuItem.Name = "BrowseDirectoryWebComponentsToolStripMenuItem"
        Me.BrowseDirectoryWebComponentsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BrowseDirectoryWebComponentsToolStripMenuItem.Text = "Browse Directory Web Components"
        'MemberListingGenericToolStripMenuItem
        Me.MemberListingGenericToolStripMenuItem.Name = "MemberListingGenericToolStripMenuItem"
        Me.MemberListingGenericToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.MemberListingGenericToolStripMenuItem.Text = "Member Listing - Generic"
        'BrowseWebPortalToolStripMenuItem
        Me.BrowseWebPortalToolStripMenuItem.Name = "BrowseWebPortalToolStripMenuItem"
        Me.BrowseWebPortalToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BrowseWebPortalToolStripMenuItem.Text = "Browse Web Portal"
        'SurveyListingToolStripMenuItem
        Me.SurveyListingToolStripMenuItem.Name = "SurveyListingToolStripMenuItem"
        Me.SurveyListingToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SurveyListingToolStripMenuItem.Text = "Survey Listing"
        'FrontDeskReferralsToolStripMenuItem1
        Me.FrontDeskReferralsToolStripMenuItem1.Name = "FrontDeskReferralsToolStripMenuItem1"
        Me.FrontDeskReferralsToolStripMenuItem1.Size = New System.Drawing.Size(219, 22)
        Me.FrontDeskReferralsToolStripMenuItem1.Text = "Front Desk Referrals"
        'BrowseCalendarWebComponentsToolStripMenuItem
        Me.BrowseCalendarWebComponentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventsListingToolStripMenuItem})
        Me.BrowseCalendarWebComponentsToolStripMenuItem.Name = "BrowseCalendarWebComponentsToolStripMenuItem"
        Me.BrowseCalendarWebComponentsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BrowseCalendarWebComponentsToolStripMenuItem.Text = "Browse Calendar Web Components"
        'EventsListingToolStripMenuItem
        Me.EventsListingToolStripMenuItem.Name = "EventsListingToolStripMenuItem"
        Me.EventsListingToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.EventsListingToolStripMenuItem.Text = "Events Listing"
        'BrowseENewsWebComponentsToolStripMenuItem
        Me.BrowseENewsWebComponentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewsSearchToolStripMenuItem, Me.NewsListingToolStripMenuItem})
        Me.BrowseENewsWebComponentsToolStripMenuItem.Name = "BrowseENewsWebComponentsToolStripMenuItem"
        Me.BrowseENewsWebComponentsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BrowseENewsWebComponentsToolStripMenuItem.Text = "Browse E-News Web Components"
        'NewsSearchToolStripMenuItem
        Me.NewsSearchToolStripMenuItem.Name = "NewsSearchToolStripMenuItem"
        Me.NewsSearchToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewsSearchToolStripMenuItem.Text = "News Search"
        'NewsListingToolStripMenuItem
        Me.NewsListingToolStripMenuItem.Name = "NewsListingToolStripMenuItem"
        Me.NewsListingToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewsListingToolStripMenuItem.Text = "News Listing"
        'BrowseWebContentComponentsToolStripMenuItem
        Me.BrowseWebContentComponentsToolStripMenuItem.Name = "BrowseWebContentComponentsToolStripMenuItem"
        Me.BrowseWebContentComponentsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BrowseWebContentComponentsToolStripMenuItem.Text = "Browse Web Content Components"
        'BrowseeCommerceToolStripMenuItem
        Me.BrowseeCommerceToolStripMenuItem.Name = "BrowseeCommerceToolStripMenuItem"
        Me.BrowseeCommerceToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BrowseeCommerceToolStripMenuItem.Text = "Browse eCommerce Items"
        'ToolStripMenuItem15
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(278, 22)
        Me.ToolStripMenuItem15.Text = "Web Statistics (BETA)"
        'ToolStripSeparator37
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(275, 6)
        'NewsArticlesToolStripMenuItem
        Me.NewsArticlesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArticleBrowserToolStripMenuItem, Me.NewArticleToolStripMenuItem})
        Me.NewsArticlesToolStripMenuItem.Name = "NewsArticlesToolStripMenuItem"
        Me.NewsArticlesToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.NewsArticlesToolStripMenuItem.Text = "News Articles"
        'ArticleBrowserToolStripMenuItem
        Me.ArticleBrowserToolStripMenuItem.Image = CType(resources.GetObject("ArticleBrowserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ArticleBrowserToolStripMenuItem.Name = "ArticleBrowserToolStripMenuItem"
        Me.ArticleBrowserToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ArticleBrowserToolStripMenuItem.Text = "Article Browser"
        'NewArticleToolStripMenuItem
        Me.NewArticleToolStripMenuItem.Image = CType(resources.GetObject("NewArticleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewArticleToolStripMenuItem.Name = "NewArticleToolStripMenuItem"
        Me.NewArticleToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.NewArticleToolStripMenuItem.Text = "New Article"
        'AlertBrowserToolStripMenuItem
        Me.AlertBrowserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlertBrowserToolStripMenuItem1, Me.NewAlertToolStripMenuItem})
        Me.AlertBrowserToolStripMenuItem.Name = "AlertBrowserToolStripMenuItem"
        Me.AlertBrowserToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.AlertBrowserToolStripMenuItem.Text = "Alerts"
        Me.AlertBrowserToolStripMenuItem.Visible = False
        'AlertBrowserToolStripMenuItem1
        Me.AlertBrowserToolStripMenuItem1.Name = "AlertBrowserToolStripMenuItem1"
        Me.AlertBrowserToolStripMenuItem1.Size = New System.Drawing.Size(154, 22)
        Me.AlertBrowserToolStripMenuItem1.Text = "Alert Browser"
        'NewAlertToolStripMenuItem
        Me.NewAlertToolStripMenuItem.Name = "NewAlertToolStripMenuItem"
        Me.NewAlertToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.NewAlertToolStripMenuItem.Text = "New Alert"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SurveyBrowserToolStripMenuItem, Me.NewSurveyToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(278, 22)
        Me.ToolStripMenuItem3.Text = "Surveys"
        'SurveyBrowserToolStripMenuItem
        Me.SurveyBrowserToolStripMenuItem.Name = "SurveyBrowserToolStripMenuItem"
        Me.SurveyBrowserToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SurveyBrowserToolStripMenuItem.Text = "Survey Browser"
        'NewSurveyToolStripMenuItem
        Me.NewSurveyToolStripMenuItem.Name = "NewSurveyToolStripMenuItem"
        Me.NewSurveyToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.NewSurveyToolStripMenuItem.Text = "New Survey"
        'BusinessConnectRequestsToolStripMenuItem
        Me.BusinessConnectRequestsToolStripMenuItem.Name = "BusinessConnectRequestsToolStripMenuItem"
        Me.BusinessConnectRequestsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BusinessConnectRequestsToolStripMenuItem.Text = "Business Connect Requests"
        'BannerAdsToolStripMenuItem
        Me.BannerAdsToolStripMenuItem.Name = "BannerAdsToolStripMenuItem"
        Me.BannerAdsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BannerAdsToolStripMenuItem.Text = "Banner Ads"
        'CouponsToolStripMenuItem
        Me.CouponsToolStripMenuItem.Name = "CouponsToolStripMenuItem"
        Me.CouponsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.CouponsToolStripMenuItem.Text = "Coupons"
        'CreatePortalLoginsToolStripMenuItem
        Me.CreatePortalLoginsToolStripMenuItem.Name = "CreatePortalLoginsToolStripMenuItem"
        Me.CreatePortalLoginsToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.CreatePortalLoginsToolStripMenuItem.Text = "Create Portal Logins"
        'ECommerceToolStripMenuItem1
        Me.ECommerceToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ECommerceItemsToolStripMenuItem, Me.ECommerceTransactionsToolStripMenuItem, Me.ECommerceImportTrackingNumbersToolStripMenuItem})
        Me.ECommerceToolStripMenuItem1.Name = "ECommerceToolStripMenuItem1"
        Me.ECommerceToolStripMenuItem1.Size = New System.Drawing.Size(278, 22)
        Me.ECommerceToolStripMenuItem1.Text = "eCommerce (Beta)"
        'ECommerceItemsToolStripMenuItem
        Me.ECommerceItemsToolStripMenuItem.Name = "ECommerceItemsToolStripMenuItem"
        Me.ECommerceItemsToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ECommerceItemsToolStripMenuItem.Text = "eCommerce Items"
        'ECommerceTransactionsToolStripMenuItem
        Me.ECommerceTransactionsToolStripMenuItem.Name = "ECommerceTransactionsToolStripMenuItem"
        Me.ECommerceTransactionsToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ECommerceTransactionsToolStripMenuItem.Text = "eCommerce Transactions"
        'ECommerceImportTrackingNumbersToolStripMenuItem
        Me.ECommerceImportTrackingNumbersToolStripMenuItem.Name = "ECommerceImportTrackingNumbersToolStripMenuItem"
        Me.ECommerceImportTrackingNumbersToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ECommerceImportTrackingNumbersToolStripMenuItem.Text = "eCommerce Import Tracking Numbers"
        'ExternalWebServiceUsersToolStripMenuItem
        Me.ExternalWebServiceUsersToolStripMenuItem.Name = "ExternalWebServiceUsersToolStripMenuItem"
        Me.ExternalWebServiceUsersToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ExternalWebServiceUsersToolStripMenuItem.Text = "External Web Service Users"
        'ToolStripSeparator18
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(276, 6)
        'WebContentManagementToolStrip
        Me.WebContentManagementToolStrip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditWebContentToolStripMenuItem, Me.ToolStripSeparator41, Me.NewHTMLContentToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripMenuItem10, Me.NewWebContentToolStripMenuItem})
        Me.WebContentManagementToolStrip.Image = CType(resources.GetObject("WebContentManagementToolStrip.Image"), System.Drawing.Image)
        Me.WebContentManagementToolStrip.Name = "WebContentManagementToolStrip"
        Me.WebContentManagementToolStrip.Size = New System.Drawing.Size(279, 22)
        Me.WebContentManagementToolStrip.Text = "Web Content Management"
        'EditWebContentToolStripMenuItem
        Me.EditWebContentToolStripMenuItem.Name = "EditWebContentToolStripMenuItem"
        Me.EditWebContentToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.EditWebContentToolStripMenuItem.Text = "Edit/View Web Content"
        'ToolStripSeparator41
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(237, 6)
        'NewHTMLContentToolStripMenuItem
        Me.NewHTMLContentToolStripMenuItem.Name = "NewHTMLContentToolStripMenuItem"
        Me.NewHTMLContentToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.NewHTMLContentToolStripMenuItem.Text = "New HTML Web Content"
        'ToolStripMenuItem7
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem7.Text = "New Image Web Content"
        'ToolStripMenuItem10
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem10.Text = "New Document Web Content"
        'NewWebContentToolStripMenuItem
        Me.NewWebContentToolStripMenuItem.Name = "NewWebContentToolStripMenuItem"
        Me.NewWebContentToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.NewWebContentToolStripMenuItem.Text = "New Web Content"
        'WebFilesManagerToolStrip
        Me.WebFilesManagerToolStrip.Image = CType(resources.GetObject("WebFilesManagerToolStrip.Image"), System.Drawing.Image)
        Me.WebFilesManagerToolStrip.Name = "WebFilesManagerToolStrip"
        Me.WebFilesManagerToolStrip.Size = New System.Drawing.Size(279, 22)
        Me.WebFilesManagerToolStrip.Text = "Web Template Manager"
        'WebTemplateManagerBETAToolStripMenuItem
        Me.WebTemplateManagerBETAToolStripMenuItem.Name = "WebTemplateManagerBETAToolStripMenuItem"
        Me.WebTemplateManagerBETAToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.WebTemplateManagerBETAToolStripMenuItem.Text = "Web Template Manager (BETA)"
        'WebInputToolStripMenuItem
        Me.WebInputToolStripMenuItem.Image = CType(resources.GetObject("WebInputToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebInputToolStripMenuItem.Name = "WebInputToolStripMenuItem"
        Me.WebInputToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.WebInputToolStripMenuItem.Text = "Web Input"
        'URLManagementToolStripMenuItem
        Me.URLManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VirtualURLManagementToolStripMenuItem1, Me.DomainManagementToolStripMenuItem})
        Me.URLManagementToolStripMenuItem.Name = "URLManagementToolStripMenuItem"
        Me.URLManagementToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.URLManagementToolStripMenuItem.Text = "URL Management"
        'VirtualURLManagementToolStripMenuItem1
        Me.VirtualURLManagementToolStripMenuItem1.Name = "VirtualURLManagementToolStripMenuItem1"
        Me.VirtualURLManagementToolStripMenuItem1.Size = New System.Drawing.Size(217, 22)
        Me.VirtualURLManagementToolStripMenuItem1.Text = "Virtual URL Management"
        'DomainManagementToolStripMenuItem
        Me.DomainManagementToolStripMenuItem.Name = "DomainManagementToolStripMenuItem"
        Me.DomainManagementToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.DomainManagementToolStripMenuItem.Text = "Domain Management"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(276, 6)
        'SocialNetworkToolStripMenuItem
        Me.SocialNetworkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.PopulateUsersToolStripMenuItem})
        Me.SocialNetworkToolStripMenuItem.Name = "SocialNetworkToolStripMenuItem"
        Me.SocialNetworkToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.SocialNetworkToolStripMenuItem.Text = "Online Community (Social Network)"
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItem5.Text = "View Community"
        'PopulateUsersToolStripMenuItem
        Me.PopulateUsersToolStripMenuItem.Name = "PopulateUsersToolStripMenuItem"
        Me.PopulateUsersToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PopulateUsersToolStripMenuItem.Text = "Manage Community"
        'ToolStripSeparator47
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(276, 6)
        'BlogToolStripMenuItem
        Me.BlogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewBlogToolStripMenuItem})
        Me.BlogToolStripMenuItem.Name = "BlogToolStripMenuItem"
        Me.BlogToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.BlogToolStripMenuItem.Text = "Blog"
        'ViewBlogToolStripMenuItem
        Me.ViewBlogToolStripMenuItem.Name = "ViewBlogToolStripMenuItem"
        Me.ViewBlogToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ViewBlogToolStripMenuItem.Text = "View Blog"
        'ToolStripSeparator19
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(276, 6)
        'CapWizSyncToolStripMenuItem
        Me.CapWizSyncToolStripMenuItem.Name = "CapWizSyncToolStripMenuItem"
        Me.CapWizSyncToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.CapWizSyncToolStripMenuItem.Text = "CapWiz"
        'ToolStripSeparator45
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(276, 6)
        'MailMergeToolStripMenuItem
        Me.MailMergeToolStripMenuItem.Name = "MailMergeToolStripMenuItem"
        Me.MailMergeToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.MailMergeToolStripMenuItem.Text = "Mail Merge"
        Me.MailMergeToolStripMenuItem.Visible = False
        'UpdateMailMergeTemplatesToolStripMenuItem
        Me.UpdateMailMergeTemplatesToolStripMenuItem.Name = "UpdateMailMergeTemplatesToolStripMenuItem"
        Me.UpdateMailMergeTemplatesToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.UpdateMailMergeTemplatesToolStripMenuItem.Text = "Update Mail Merge Templates"
        Me.UpdateMailMergeTemplatesToolStripMenuItem.Visible = False
        'ToolStripSeparator20
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(276, 6)
        Me.ToolStripSeparator20.Visible = False
        'HTMLEditorToolStripMenuItem
        Me.HTMLEditorToolStripMenuItem.Image = CType(resources.GetObject("HTMLEditorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HTMLEditorToolStripMenuItem.Name = "HTMLEditorToolStripMenuItem"
        Me.HTMLEditorToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.HTMLEditorToolStripMenuItem.Text = "HTML Editor"
        'URLPickerToolStripMenuItem
        Me.URLPickerToolStripMenuItem.Name = "URLPickerToolStripMenuItem"
        Me.URLPickerToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.URLPickerToolStripMenuItem.Text = "URL Picker"
        'AdminToolStripMenuItem
        Me.AdminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssociationInfoToolStripMenuItem, Me.ToolStripSeparator10, Me.ManageUsersToolStripMenuItem, Me.ManageCodesToolStripMenuItem, Me.ToolStripSeparator11, Me.CustomFieldsToolStripMenuItem, Me.SetPreferencesToolStripMenuItem, Me.ToolStripSeparator13, Me.DownloadCoreDataToolStripMenuItem, Me.ToolStripMenuItem11, Me.ToolStripSeparator14, Me.EncryptionToolToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripSeparator15, Me.ConnectionManagerToolStripMenuItem, Me.ToolStripSeparator16, Me.ImportProfileDataFromExcelToolStripMenuItem, Me.ToolStripSeparator43, Me.ToolStripMenuItem12, Me.ToolStripMenuItem14, Me.ToolStripMenuItem19, Me.BustOutToolStripMenuItem, Me.GetQuickReportNameToolStripMenuItem, Me.OpenQuickReportToolStripMenuItem})
        Me.AdminToolStripMenuItem.Name = "AdminToolStripMenuItem"
        Me.AdminToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.AdminToolStripMenuItem.Text = "&Admin"
        'AssociationInfoToolStripMenuItem
        Me.AssociationInfoToolStripMenuItem.Name = "AssociationInfoToolStripMenuItem"
        Me.AssociationInfoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.AssociationInfoToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.AssociationInfoToolStripMenuItem.Text = "Association Info"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(346, 6)
        'ManageUsersToolStripMenuItem
        Me.ManageUsersToolStripMenuItem.Image = CType(resources.GetObject("ManageUsersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManageUsersToolStripMenuItem.Name = "ManageUsersToolStripMenuItem"
        Me.ManageUsersToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ManageUsersToolStripMenuItem.Text = "Manage Users"
        'ManageCodesToolStripMenuItem
        Me.ManageCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserCodesToolStripMenuItem, Me.ProfileCodesToolStripMenuItem, Me.MemberCodesToolStripMenuItem, Me.ContactCodesToolStripMenuItem, Me.TaskCodesToolStripMenuItem, Me.EventCodesToolStripMenuItem, Me.RevenueCodesToolStripMenuItem, Me.WebPortalCodesToolStripMenuItem, Me.SalesOpportunityCodesToolStripMenuItem, Me.WebContentCodesToolStripMenuItem, Me.EntityCodesToolStripMenuItem, Me.AffinityCodesToolStripMenuItem, Me.CouponCodesToolStripMenuItem, Me.ECommerceCodesToolStripMenuItem, Me.BannerCodesToolStripMenuItem})
        Me.ManageCodesToolStripMenuItem.Name = "ManageCodesToolStripMenuItem"
        Me.ManageCodesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ManageCodesToolStripMenuItem.Text = "Manage Codes"
        'UserCodesToolStripMenuItem
        Me.UserCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserRolesToolStripMenuItem, Me.UserDashboardReportsToolStripMenuItem, Me.UserDepartmentsToolStripMenuItem, Me.UserSubDepartmentsToolStripMenuItem})
        Me.UserCodesToolStripMenuItem.Name = "UserCodesToolStripMenuItem"
        Me.UserCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.UserCodesToolStripMenuItem.Text = "User Codes"
        'UserRolesToolStripMenuItem
        Me.UserRolesToolStripMenuItem.Name = "UserRolesToolStripMenuItem"
        Me.UserRolesToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.UserRolesToolStripMenuItem.Text = "User Roles"
        'UserDashboardReportsToolStripMenuItem
        Me.UserDashboardReportsToolStripMenuItem.Name = "UserDashboardReportsToolStripMenuItem"
        Me.UserDashboardReportsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.UserDashboardReportsToolStripMenuItem.Text = "User Dashboard Reports"
        'UserDepartmentsToolStripMenuItem
        Me.UserDepartmentsToolStripMenuItem.Name = "UserDepartmentsToolStripMenuItem"
        Me.UserDepartmentsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.UserDepartmentsToolStripMenuItem.Text = "User Departments"
        'UserSubDepartmentsToolStripMenuItem
        Me.UserSubDepartmentsToolStripMenuItem.Name = "UserSubDepartmentsToolStripMenuItem"
        Me.UserSubDepartmentsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.UserSubDepartmentsToolStripMenuItem.Text = "User Sub Departments"
        'ProfileCodesToolStripMenuItem
        Me.ProfileCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileStatusToolStripMenuItem, Me.AffiliationsToolStripMenuItem, Me.AffiliationTypesToolStripMenuItem1, Me.RelationTypeToolStripMenuItem, Me.PhoneTypeToolStripMenuItem, Me.AddressTypeToolStripMenuItem, Me.URLTypeToolStripMenuItem, Me.WidgetTypeToolStripMenuItem})
        Me.ProfileCodesToolStripMenuItem.Name = "ProfileCodesToolStripMenuItem"
        Me.ProfileCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ProfileCodesToolStripMenuItem.Text = "Profile Codes"
        'ProfileStatusToolStripMenuItem
        Me.ProfileStatusToolStripMenuItem.Name = "ProfileStatusToolStripMenuItem"
        Me.ProfileStatusToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ProfileStatusToolStripMenuItem.Text = "Profile Status"
        'AffiliationsToolStripMenuItem
        Me.AffiliationsToolStripMenuItem.Name = "AffiliationsToolStripMenuItem"
        Me.AffiliationsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AffiliationsToolStripMenuItem.Text = "Affiliations"
        'AffiliationTypesToolStripMenuItem1
        Me.AffiliationTypesToolStripMenuItem1.Name = "AffiliationTypesToolStripMenuItem1"
        Me.AffiliationTypesToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.AffiliationTypesToolStripMenuItem1.Text = "Affiliation Types"
        'RelationTypeToolStripMenuItem
        Me.RelationTypeToolStripMenuItem.Name = "RelationTypeToolStripMenuItem"
        Me.RelationTypeToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.RelationTypeToolStripMenuItem.Text = "Relation Type"
        'PhoneTypeToolStripMenuItem
        Me.PhoneTypeToolStripMenuItem.Name = "PhoneTypeToolStripMenuItem"
        Me.PhoneTypeToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.PhoneTypeToolStripMenuItem.Text = "Phone Type"
        'AddressTypeToolStripMenuItem
        Me.AddressTypeToolStripMenuItem.Name = "AddressTypeToolStripMenuItem"
        Me.AddressTypeToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AddressTypeToolStripMenuItem.Text = "Address Type"
        'URLTypeToolStripMenuItem
        Me.URLTypeToolStripMenuItem.Name = "URLTypeToolStripMenuItem"
        Me.URLTypeToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.URLTypeToolStripMenuItem.Text = "URL Type"
        'WidgetTypeToolStripMenuItem
        Me.WidgetTypeToolStripMenuItem.Name = "WidgetTypeToolStripMenuItem"
        Me.WidgetTypeToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.WidgetTypeToolStripMenuItem.Text = "Widget Type"
        'MemberCodesToolStripMenuItem
        Me.MemberCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemberSourceToolStripMenuItem, Me.ReferralTypeToolStripMenuItem, Me.CategoryCodesToolStripMenuItem, Me.MemberActivityCodesToolStripMenuItem, Me.CommitteeTypesToolStripMenuItem, Me.ListingTypesToolStripMenuItem})
        Me.MemberCodesToolStripMenuItem.Name = "MemberCodesToolStripMenuItem"
        Me.MemberCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.MemberCodesToolStripMenuItem.Text = "Member Codes"
        'MemberSourceToolStripMenuItem
        Me.MemberSourceToolStripMenuItem.Name = "MemberSourceToolStripMenuItem"
        Me.MemberSourceToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MemberSourceToolStripMenuItem.Text = "Member Source"
        'ReferralTypeToolStripMenuItem
        Me.ReferralTypeToolStripMenuItem.Name = "ReferralTypeToolStripMenuItem"
        Me.ReferralTypeToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ReferralTypeToolStripMenuItem.Text = "Referral Type"
        'CategoryCodesToolStripMenuItem
        Me.CategoryCodesToolStripMenuItem.Name = "CategoryCodesToolStripMenuItem"
        Me.CategoryCodesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CategoryCodesToolStripMenuItem.Text = "Category Codes"
        'MemberActivityCodesToolStripMenuItem
        Me.MemberActivityCodesToolStripMenuItem.Name = "MemberActivityCodesToolStripMenuItem"
        Me.MemberActivityCodesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MemberActivityCodesToolStripMenuItem.Text = "Member Activity Codes"
        'CommitteeTypesToolStripMenuItem
        Me.CommitteeTypesToolStripMenuItem.Name = "CommitteeTypesToolStripMenuItem"
        Me.CommitteeTypesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CommitteeTypesToolStripMenuItem.Text = "Committee Types"
        'ListingTypesToolStripMenuItem
        Me.ListingTypesToolStripMenuItem.Name = "ListingTypesToolStripMenuItem"
        Me.ListingTypesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ListingTypesToolStripMenuItem.Text = "Listing Types"
        'ContactCodesToolStripMenuItem
        Me.ContactCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactTypeToolStripMenuItem})
        Me.ContactCodesToolStripMenuItem.Name = "ContactCodesToolStripMenuItem"
        Me.ContactCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ContactCodesToolStripMenuItem.Text = "Contact Codes"
        'ContactTypeToolStripMenuItem
        Me.ContactTypeToolStripMenuItem.Name = "ContactTypeToolStripMenuItem"
        Me.ContactTypeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ContactTypeToolStripMenuItem.Text = "Contact Type"
        'TaskCodesToolStripMenuItem
        Me.TaskCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaskTypeToolStripMenuItem, Me.ProjectTypeToolStripMenuItem, Me.ProjectStatusToolStripMenuItem1, Me.ToolStripMenuItem8})
        Me.TaskCodesToolStripMenuItem.Name = "TaskCodesToolStripMenuItem"
        Me.TaskCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TaskCodesToolStripMenuItem.Text = "Task Codes"
        'TaskTypeToolStripMenuItem
        Me.TaskTypeToolStripMenuItem.Name = "TaskTypeToolStripMenuItem"
        Me.TaskTypeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.TaskTypeToolStripMenuItem.Text = "Task Type"
        'ProjectTypeToolStripMenuItem
        Me.ProjectTypeToolStripMenuItem.Name = "ProjectTypeToolStripMenuItem"
        Me.ProjectTypeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ProjectTypeToolStripMenuItem.Text = "Project Type"
        'ProjectStatusToolStripMenuItem1
        Me.ProjectStatusToolStripMenuItem1.Name = "ProjectStatusToolStripMenuItem1"
        Me.ProjectStatusToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ProjectStatusToolStripMenuItem1.Text = "Project Status"
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem8.Text = "Cost Centers"
        'EventCodesToolStripMenuItem
        Me.EventCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventTypesToolStripMenuItem})
        Me.EventCodesToolStripMenuItem.Name = "EventCodesToolStripMenuItem"
        Me.EventCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.EventCodesToolStripMenuItem.Text = "Event Codes"
        'EventTypesToolStripMenuItem
        Me.EventTypesToolStripMenuItem.Name = "EventTypesToolStripMenuItem"
        Me.EventTypesToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.EventTypesToolStripMenuItem.Text = "Event Types"
        'RevenueCodesToolStripMenuItem
        Me.RevenueCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RevenueItemsToolStripMenuItem, Me.PaymentTypesToolStripMenuItem, Me.AdjustmentTypesToolStripMenuItem, Me.PaymentSourcesToolStripMenuItem, Me.AccountCodesToolStripMenuItem, Me.PledgeCampaignTypesToolStripMenuItem, Me.PledgeLevelsToolStripMenuItem, Me.OptionalRevenueItemsToolStripMenuItem, Me.BudgetTypesToolStripMenuItem, Me.BudgetToolStripMenuItem})
        Me.RevenueCodesToolStripMenuItem.Name = "RevenueCodesToolStripMenuItem"
        Me.RevenueCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RevenueCodesToolStripMenuItem.Text = "Revenue Codes"
        'RevenueItemsToolStripMenuItem
        Me.RevenueItemsToolStripMenuItem.Name = "RevenueItemsToolStripMenuItem"
        Me.RevenueItemsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RevenueItemsToolStripMenuItem.Text = "Revenue Items"
        'PaymentTypesToolStripMenuItem
        Me.PaymentTypesToolStripMenuItem.Name = "PaymentTypesToolStripMenuItem"
        Me.PaymentTypesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PaymentTypesToolStripMenuItem.Text = "Payment Types"
        'AdjustmentTypesToolStripMenuItem
        Me.AdjustmentTypesToolStripMenuItem.Name = "AdjustmentTypesToolStripMenuItem"
        Me.AdjustmentTypesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AdjustmentTypesToolStripMenuItem.Text = "Adjustment Types"
        'PaymentSourcesToolStripMenuItem
        Me.PaymentSourcesToolStripMenuItem.Name = "PaymentSourcesToolStripMenuItem"
        Me.PaymentSourcesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PaymentSourcesToolStripMenuItem.Text = "Payment Sources"
        'AccountCodesToolStripMenuItem
        Me.AccountCodesToolStripMenuItem.Name = "AccountCodesToolStripMenuItem"
        Me.AccountCodesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.AccountCodesToolStripMenuItem.Text = "Account Codes"
        'PledgeCampaignTypesToolStripMenuItem
        Me.PledgeCampaignTypesToolStripMenuItem.Name = "PledgeCampaignTypesToolStripMenuItem"
        Me.PledgeCampaignTypesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PledgeCampaignTypesToolStripMenuItem.Text = "Pledge Campaign Types"
        'PledgeLevelsToolStripMenuItem
        Me.PledgeLevelsToolStripMenuItem.Name = "PledgeLevelsToolStripMenuItem"
        Me.PledgeLevelsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PledgeLevelsToolStripMenuItem.Text = "Pledge Levels"
        'OptionalRevenueItemsToolStripMenuItem
        Me.OptionalRevenueItemsToolStripMenuItem.Name = "OptionalRevenueItemsToolStripMenuItem"
        Me.OptionalRevenueItemsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.OptionalRevenueItemsToolStripMenuItem.Text = "Related Revenue Items"
        'BudgetTypesToolStripMenuItem
        Me.BudgetTypesToolStripMenuItem.Name = "BudgetTypesToolStripMenuItem"
        Me.BudgetTypesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.BudgetTypesToolStripMenuItem.Text = "Budget Types"
        'BudgetToolStripMenuItem
        Me.BudgetToolStripMenuItem.Name = "BudgetToolStripMenuItem"
        Me.BudgetToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.BudgetToolStripMenuItem.Text = "Budget"
        'WebPortalCodesToolStripMenuItem
        Me.WebPortalCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArticleTypesToolStripMenuItem})
        Me.WebPortalCodesToolStripMenuItem.Name = "WebPortalCodesToolStripMenuItem"
        Me.WebPortalCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.WebPortalCodesToolStripMenuItem.Text = "Web Portal Codes"
        'ArticleTypesToolStripMenuItem
        Me.ArticleTypesToolStripMenuItem.Name = "ArticleTypesToolStripMenuItem"
        Me.ArticleTypesToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ArticleTypesToolStripMenuItem.Text = "Article Types"
        'SalesOpportunityCodesToolStripMenuItem
        Me.SalesOpportunityCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SourceCodesToolStripMenuItem, Me.LostReasonCodesToolStripMenuItem, Me.ProbabilityCodesToolStripMenuItem})
        Me.SalesOpportunityCodesToolStripMenuItem.Name = "SalesOpportunityCodesToolStripMenuItem"
        Me.SalesOpportunityCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SalesOpportunityCodesToolStripMenuItem.Text = "Sales Opportunity Codes"
        'SourceCodesToolStripMenuItem
        Me.SourceCodesToolStripMenuItem.Name = "SourceCodesToolStripMenuItem"
        Me.SourceCodesToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SourceCodesToolStripMenuItem.Text = "Source Codes"
        'LostReasonCodesToolStripMenuItem
        Me.LostReasonCodesToolStripMenuItem.Name = "LostReasonCodesToolStripMenuItem"
        Me.LostReasonCodesToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.LostReasonCodesToolStripMenuItem.Text = "Lost Reason Codes"
        'ProbabilityCodesToolStripMenuItem
        Me.ProbabilityCodesToolStripMenuItem.Name = "ProbabilityCodesToolStripMenuItem"
        Me.ProbabilityCodesToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ProbabilityCodesToolStripMenuItem.Text = "Probability Codes"
        'WebContentCodesToolStripMenuItem
        Me.WebContentCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebContentTypesToolStripMenuItem, Me.AnnonymousWebInterestTypesToolStripMenuItem})
        Me.WebContentCodesToolStripMenuItem.Name = "WebContentCodesToolStripMenuItem"
        Me.WebContentCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.WebContentCodesToolStripMenuItem.Text = "Web Content Codes"
        'WebContentTypesToolStripMenuItem
        Me.WebContentTypesToolStripMenuItem.Name = "WebContentTypesToolStripMenuItem"
        Me.WebContentTypesToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.WebContentTypesToolStripMenuItem.Text = "Web Content Types"
        'AnnonymousWebInterestTypesToolStripMenuItem
        Me.AnnonymousWebInterestTypesToolStripMenuItem.Name = "AnnonymousWebInterestTypesToolStripMenuItem"
        Me.AnnonymousWebInterestTypesToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AnnonymousWebInterestTypesToolStripMenuItem.Text = "Annonymous Web Interest Types"
        'EntityCodesToolStripMenuItem
        Me.EntityCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntityTypeToolStripMenuItem})
        Me.EntityCodesToolStripMenuItem.Name = "EntityCodesToolStripMenuItem"
        Me.EntityCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.EntityCodesToolStripMenuItem.Text = "Entity Codes"
        'EntityTypeToolStripMenuItem
        Me.EntityTypeToolStripMenuItem.Name = "EntityTypeToolStripMenuItem"
        Me.EntityTypeToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.EntityTypeToolStripMenuItem.Text = "Entity Types"
        'AffinityCodesToolStripMenuItem
        Me.AffinityCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AffinityTypesToolStripMenuItem, Me.AffinityMemberTypeToolStripMenuItem})
        Me.AffinityCodesToolStripMenuItem.Name = "AffinityCodesToolStripMenuItem"
        Me.AffinityCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AffinityCodesToolStripMenuItem.Text = "Affinity Codes"
        'AffinityTypesToolStripMenuItem
        Me.AffinityTypesToolStripMenuItem.Name = "AffinityTypesToolStripMenuItem"
        Me.AffinityTypesToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AffinityTypesToolStripMenuItem.Text = "Affinity Types"
        'AffinityMemberTypeToolStripMenuItem
        Me.AffinityMemberTypeToolStripMenuItem.Name = "AffinityMemberTypeToolStripMenuItem"
        Me.AffinityMemberTypeToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AffinityMemberTypeToolStripMenuItem.Text = "Affinity Member Type"
        'CouponCodesToolStripMenuItem
        Me.CouponCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CouponTypesToolStripMenuItem})
        Me.CouponCodesToolStripMenuItem.Name = "CouponCodesToolStripMenuItem"
        Me.CouponCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CouponCodesToolStripMenuItem.Text = "Coupon Codes"
        'CouponTypesToolStripMenuItem
        Me.CouponTypesToolStripMenuItem.Name = "CouponTypesToolStripMenuItem"
        Me.CouponTypesToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CouponTypesToolStripMenuItem.Text = "Coupon Types (BETA)"
        'ECommerceCodesToolStripMenuItem
        Me.ECommerceCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ECommerceItemCategoriesToolStripMenuItem, Me.ECommerceToolStripMenuItem, Me.ECommerceShippingTypesToolStripMenuItem, Me.ECommerceOptionTypesToolStripMenuItem})
        Me.ECommerceCodesToolStripMenuItem.Name = "ECommerceCodesToolStripMenuItem"
        Me.ECommerceCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ECommerceCodesToolStripMenuItem.Text = "eCommerce Codes"
        'ECommerceItemCategoriesToolStripMenuItem
        Me.ECommerceItemCategoriesToolStripMenuItem.Name = "ECommerceItemCategoriesToolStripMenuItem"
        Me.ECommerceItemCategoriesToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ECommerceItemCategoriesToolStripMenuItem.Text = "eCommerce Item Categories"
        'ECommerceToolStripMenuItem
        Me.ECommerceToolStripMenuItem.Name = "ECommerceToolStripMenuItem"
        Me.ECommerceToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ECommerceToolStripMenuItem.Text = "eCommerce Item Types"
        'ECommerceShippingTypesToolStripMenuItem
        Me.ECommerceShippingTypesToolStripMenuItem.Name = "ECommerceShippingTypesToolStripMenuItem"
        Me.ECommerceShippingTypesToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ECommerceShippingTypesToolStripMenuItem.Text = "eCommerce Shipping Types"
        'ECommerceOptionTypesToolStripMenuItem
        Me.ECommerceOptionTypesToolStripMenuItem.Name = "ECommerceOptionTypesToolStripMenuItem"
        Me.ECommerceOptionTypesToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ECommerceOptionTypesToolStripMenuItem.Text = "eCommerce Option Types"
        'BannerCodesToolStripMenuItem
        Me.BannerCodesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BannerTypesToolStripMenuItem})
        Me.BannerCodesToolStripMenuItem.Name = "BannerCodesToolStripMenuItem"
        Me.BannerCodesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.BannerCodesToolStripMenuItem.Text = "Banner Codes"
        Me.BannerCodesToolStripMenuItem.Visible = False
        'BannerTypesToolStripMenuItem
        Me.BannerTypesToolStripMenuItem.Name = "BannerTypesToolStripMenuItem"
        Me.BannerTypesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.BannerTypesToolStripMenuItem.Text = "Banner Types"
        'ToolStripSeparator11
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(346, 6)
        'CustomFieldsToolStripMenuItem
        Me.CustomFieldsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCustomFieldToolStripMenuItem, Me.ModifyCustomFieldsToolStripMenuItem})
        Me.CustomFieldsToolStripMenuItem.Name = "CustomFieldsToolStripMenuItem"
        Me.CustomFieldsToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CustomFieldsToolStripMenuItem.Text = "Custom Fields"
        'NewCustomFieldToolStripMenuItem
        Me.NewCustomFieldToolStripMenuItem.Name = "NewCustomFieldToolStripMenuItem"
        Me.NewCustomFieldToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.NewCustomFieldToolStripMenuItem.Text = "New Custom Field"
        'ModifyCustomFieldsToolStripMenuItem
        Me.ModifyCustomFieldsToolStripMenuItem.Name = "ModifyCustomFieldsToolStripMenuItem"
        Me.ModifyCustomFieldsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ModifyCustomFieldsToolStripMenuItem.Text = "Modify Custom Fields"
        'SetPreferencesToolStripMenuItem
        Me.SetPreferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicationSettingsToolStripMenuItem, Me.WebPreferencesToolStripMenuItem, Me.SocialMediaPreferencesToolStripMenuItem})
        Me.SetPreferencesToolStripMenuItem.Image = CType(resources.GetObject("SetPreferencesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetPreferencesToolStripMenuItem.Name = "SetPreferencesToolStripMenuItem"
        Me.SetPreferencesToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.SetPreferencesToolStripMenuItem.Text = "Set Preferences"
        'ApplicationSettingsToolStripMenuItem
        Me.ApplicationSettingsToolStripMenuItem.Name = "ApplicationSettingsToolStripMenuItem"
        Me.ApplicationSettingsToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ApplicationSettingsToolStripMenuItem.Text = "Application Settings"
        'WebPreferencesToolStripMenuItem
        Me.WebPreferencesToolStripMenuItem.Name = "WebPreferencesToolStripMenuItem"
        Me.WebPreferencesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.WebPreferencesToolStripMenuItem.Text = "Web Preferences"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(346, 6)
        'DownloadCoreDataToolStripMenuItem
        Me.DownloadCoreDataToolStripMenuItem.Image = CType(resources.GetObject("DownloadCoreDataToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DownloadCoreDataToolStripMenuItem.Name = "DownloadCoreDataToolStripMenuItem"
        Me.DownloadCoreDataToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.DownloadCoreDataToolStripMenuItem.Text = "Download Core Data"
        'ToolStripMenuItem11
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem11.Text = "Storage Metrics"
        'ToolStripSeparator14
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(346, 6)
        'EncryptionToolToolStripMenuItem
        Me.EncryptionToolToolStripMenuItem.Name = "EncryptionToolToolStripMenuItem"
        Me.EncryptionToolToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.EncryptionToolToolStripMenuItem.Text = "Encryption Tool"
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem4.Text = "Encoding Tool"
        'ToolStripSeparator15
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(346, 6)
        'ConnectionManagerToolStripMenuItem
        Me.ConnectionManagerToolStripMenuItem.Image = CType(resources.GetObject("ConnectionManagerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConnectionManagerToolStripMenuItem.Name = "ConnectionManagerToolStripMenuItem"
        Me.ConnectionManagerToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ConnectionManagerToolStripMenuItem.Text = "Connection Manager"
        'ToolStripSeparator16
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(346, 6)
        'ImportProfileDataFromExcelToolStripMenuItem
        Me.ImportProfileDataFromExcelToolStripMenuItem.Image = CType(resources.GetObject("ImportProfileDataFromExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportProfileDataFromExcelToolStripMenuItem.Name = "ImportProfileDataFromExcelToolStripMenuItem"
        Me.ImportProfileDataFromExcelToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.ImportProfileDataFromExcelToolStripMenuItem.Text = "Import Profile Data From Excel"
        'ToolStripSeparator43
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(346, 6)
        'ToolStripMenuItem12
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem12.Text = "View Belbenix International Messages"
        'ToolStripMenuItem14
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem14.Text = "Open SyvaTix Program Files Directory"
        'ToolStripMenuItem19
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(349, 22)
        Me.ToolStripMenuItem19.Text = "Job Schedules"
        'BustOutToolStripMenuItem
        Me.BustOutToolStripMenuItem.Name = "BustOutToolStripMenuItem"
        Me.BustOutToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.BustOutToolStripMenuItem.Text = "Bust Out!"
        Me.BustOutToolStripMenuItem.Visible = False
        'GetQuickReportNameToolStripMenuItem
        Me.GetQuickReportNameToolStripMenuItem.Name = "GetQuickReportNameToolStripMenuItem"
        Me.GetQuickReportNameToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.GetQuickReportNameToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.GetQuickReportNameToolStripMenuItem.Text = "Get Quick Report Name"
        Me.GetQuickReportNameToolStripMenuItem.Visible = False
        'OpenQuickReportToolStripMenuItem
        Me.OpenQuickReportToolStripMenuItem.Name = "OpenQuickReportToolStripMenuItem"
        Me.OpenQuickReportToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.OpenQuickReportToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.OpenQuickReportToolStripMenuItem.Text = "Open Quick Report"
        Me.OpenQuickReportToolStripMenuItem.Visible = False
        'WindowToolStripMenuItem
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMyDashboardToolStripMenuItem, Me.ToolStripSeparator3, Me.CloseAllWindowsToolStripMenuItem, Me.WindowLayoutToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.WindowToolStripMenuItem.Text = "&Window"
        'ViewMyDashboardToolStripMenuItem
        Me.ViewMyDashboardToolStripMenuItem.Image = CType(resources.GetObject("ViewMyDashboardToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ViewMyDashboardToolStripMenuItem.Name = "ViewMyDashboardToolStripMenuItem"
        Me.ViewMyDashboardToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.ViewMyDashboardToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ViewMyDashboardToolStripMenuItem.Text = "View My Dashboard"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(215, 6)
        'CloseAllWindowsToolStripMenuItem
        Me.CloseAllWindowsToolStripMenuItem.Name = "CloseAllWindowsToolStripMenuItem"
        Me.CloseAllWindowsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.CloseAllWindowsToolStripMenuItem.Text = "Close All Windows"
        'WindowLayoutToolStripMenuItem
        Me.WindowLayoutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.TileVerticalToolStripMenuItem})
        Me.WindowLayoutToolStripMenuItem.Name = "WindowLayoutToolStripMenuItem"
        Me.WindowLayoutToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.WindowLayoutToolStripMenuItem.Text = "Window Layout"
        'CascadeToolStripMenuItem
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.CascadeToolStripMenuItem.Text = "Cascade"
        'TileHorizontalToolStripMenuItem
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile Horizontal"
        'TileVerticalToolStripMenuItem
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile Vertical"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SyvaTixHelpToolStripMenuItem, Me.ReportWriterFormulaHelpToolStripMenuItem, Me.LiveToolStripSeparator, Me.LiveSupportToolStripMenuItem, Me.LiveSupportAdminToolStripMenuItem, Me.ToolStripSeparator42, Me.ChangeYourPasswordToolStripMenuItem, Me.ToolStripSeparator5, Me.UpdateHelpFilesToolStripMenuItem, Me.ToolStripSeparator6, Me.TraceRouteTroubleshooterToolStripMenuItem, Me.TestYourConnectionSpeedToolStripMenuItem, Me.ToolStripSeparator7, Me.CreateDemoDBToolStripMenuItem, Me.GetScreenShotToolStripMenuItem, Me.ToolStripSeparator8, Me.BelbeNixNewsToolStripMenuItem, Me.SeeLatestEnhancementsToolStripMenuItem, Me.BelbeNixCommunityToolStripMenuItem, Me.ToolStripSeparator9, Me.AboutBelbeNixToolStripMenuItem, Me.BreakOutToolStripMenuItem, Me.TaosEasterEggToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        'SyvaTixHelpToolStripMenuItem
        Me.SyvaTixHelpToolStripMenuItem.Image = CType(resources.GetObject("SyvaTixHelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SyvaTixHelpToolStripMenuItem.Name = "SyvaTixHelpToolStripMenuItem"
        Me.SyvaTixHelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.SyvaTixHelpToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SyvaTixHelpToolStripMenuItem.Text = "SyvaTix Help"
        'ReportWriterFormulaHelpToolStripMenuItem
        Me.ReportWriterFormulaHelpToolStripMenuItem.Name = "ReportWriterFormulaHelpToolStripMenuItem"
        Me.ReportWriterFormulaHelpToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ReportWriterFormulaHelpToolStripMenuItem.Text = "Report Writer Formula Help"
        'LiveToolStripSeparator
        Me.LiveToolStripSeparator.Name = "LiveToolStripSeparator"
        Me.LiveToolStripSeparator.Size = New System.Drawing.Size(247, 6)
        'LiveSupportToolStripMenuItem
        Me.LiveSupportToolStripMenuItem.Name = "LiveSupportToolStripMenuItem"
        Me.LiveSupportToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.LiveSupportToolStripMenuItem.Text = "Live Support"
        'LiveSupportAdminToolStripMenuItem
        Me.LiveSupportAdminToolStripMenuItem.Name = "LiveSupportAdminToolStripMenuItem"
        Me.LiveSupportAdminToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.LiveSupportAdminToolStripMenuItem.Text = "Live Support Administration"
        'ToolStripSeparator42
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(247, 6)
    End Sub

#End Region

End Class
