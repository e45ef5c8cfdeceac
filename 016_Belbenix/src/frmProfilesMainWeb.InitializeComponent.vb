' Designer code for frmProfilesMainWeb that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmProfilesMainWeb

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DsWebContent1 = New dsWebContent()
        Me.DsBanners1 = New Belbenix.dsBanners()
        Me.DsCoupon1 = New Belbenix.dsCoupon()
        Me.DsProfileWidget1 = New Belbenix.dsProfileWidget()
        Me.daCoupons = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand34 = New System.Data.SqlClient.SqlCommand()
        Me.daBannerAds = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand35 = New System.Data.SqlClient.SqlCommand()
        Me.daProfileURLs = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand40 = New System.Data.SqlClient.SqlCommand()
        Me.mnuProfileURLs = New System.Windows.Forms.ContextMenu()
        Me.MenuItem74 = New System.Windows.Forms.MenuItem()
        Me.MenuItem73 = New System.Windows.Forms.MenuItem()
        Me.MenuItem69 = New System.Windows.Forms.MenuItem()
        Me.mnuProfileWidget = New System.Windows.Forms.ContextMenu()
        Me.MenuItem70 = New System.Windows.Forms.MenuItem()
        Me.mnuContent = New System.Windows.Forms.ContextMenu()
        Me.MenuItem60 = New System.Windows.Forms.MenuItem()
        Me.MenuItem64 = New System.Windows.Forms.MenuItem()
        Me.MenuItem59 = New System.Windows.Forms.MenuItem()
        Me.MenuItem57 = New System.Windows.Forms.MenuItem()
        Me.MenuItem58 = New System.Windows.Forms.MenuItem()
        Me.MenuItem61 = New System.Windows.Forms.MenuItem()
        Me.mnuCoupons = New System.Windows.Forms.ContextMenu()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.mnuBannerAds = New System.Windows.Forms.ContextMenu()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.cmdRefreshWebInfo = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lnkPortalLink = New System.Windows.Forms.LinkLabel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cmdExcelCoupons = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cmdExcelBannerAds = New System.Windows.Forms.Button()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdoNew = New System.Windows.Forms.RadioButton()
        Me.rdoEdit = New System.Windows.Forms.RadioButton()
        Me.lnkViewURL = New System.Windows.Forms.LinkLabel()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtProfileURLID = New System.Windows.Forms.TextBox()
        Me.txtProfileURL = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ddURLType = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.cmdSaveProfileURL = New System.Windows.Forms.Button()
        Me.lblImage = New System.Windows.Forms.Label()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtWidgetID = New System.Windows.Forms.TextBox()
        Me.cmdSaveWidget = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtWidgetName = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.ddWidgetType = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.dgCoupons = New Xceed.Grid.GridControl()
        Me.dgBannerAds = New Xceed.Grid.GridControl()
        Me.dgProfileURLs = New Xceed.Grid.GridControl()
        Me.dgProfileWidgets = New Xceed.Grid.GridControl()
        Me.rdoNewWidget = New System.Windows.Forms.RadioButton()
        Me.rdoEditWidget = New System.Windows.Forms.RadioButton()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.rtWidgetHTML = New System.Windows.Forms.RichTextBox()
        Me.tpSocialNetwork = New System.Windows.Forms.TabPage()
        Me.tpSocialNetworks = New System.Windows.Forms.TabPage()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.lnkSocialNetworkProfile = New System.Windows.Forms.LinkLabel()
        Me.lblIGPortalTitle = New System.Windows.Forms.Label()
        Me.DsProfileURLs1 = New Belbenix.dsProfileURLs()
        Me.daProfileWidget = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand41 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.lblAlternateUsername = New System.Windows.Forms.Label()
        Me.wbSocialNetworks = New System.Windows.Forms.WebBrowser()
        Me.dgWebContent = New Xceed.Grid.GridControl()
        Me.tpProfileImage = New System.Windows.Forms.TabPage()
        Me.btnImageUpload = New System.Windows.Forms.Button()
        Me.pbProfileImage = New System.Windows.Forms.PictureBox()
        Me.dlgProfileImageUpload = New System.Windows.Forms.OpenFileDialog()
        Me.bntImageRemove = New System.Windows.Forms.Button()
        Me.lblContentRecordsDisabledOverlay = New System.Windows.Forms.Label()
        Me.lblBannerAdsDisabledOverlay = New System.Windows.Forms.Label()
        Me.lnkResetPassword = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New ToolTip()
        Me.btnSaveCredentials = New Button()
        Me.btnEditCredentials = New Button()
        Me.btnCancelEditCredentials = New Button()
        Me.dgSocialNetworkLatestActivity = New Xceed.Grid.GridControl()
        Me.daCoupons.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand34.Connection = Me.SqlConnection1
        Me.daBannerAds.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand35.Connection = Me.SqlConnection1
        Me.daProfileURLs.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand40.Connection = Me.SqlConnection1
        Me.daProfileWidget.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand17.Connection = Me.SqlConnection1
        Me.SqlInsertCommand17.Connection = Me.SqlConnection1
        Me.SqlSelectCommand41.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand17.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.cmdRefreshWebInfo.Name = "cmdRefreshWebInfo"
        pnlLayout.Controls.Add(Me.cmdRefreshWebInfo)
        Me.TabControl3.Name = "TabControl3"
        pnlLayout.Controls.Add(Me.TabControl3)
        Me.lnkPortalLink.Name = "lnkPortalLink"
        pnlLayout.Controls.Add(Me.lnkPortalLink)
        Me.Label52.Name = "Label52"
        pnlLayout.Controls.Add(Me.Label52)
        Me.lblUsername.Name = "lblUsername"
        pnlLayout.Controls.Add(Me.lblUsername)
        Me.txtPassword.Name = "txtPassword"
        pnlLayout.Controls.Add(Me.txtPassword)
        Me.txtUsername.Name = "txtUsername"
        pnlLayout.Controls.Add(Me.txtUsername)
        Me.lblPassword.Name = "lblPassword"
        pnlLayout.Controls.Add(Me.lblPassword)
        Me.Label51.Name = "Label51"
        pnlLayout.Controls.Add(Me.Label51)
        Me.cmdExcelCoupons.Name = "cmdExcelCoupons"
        pnlLayout.Controls.Add(Me.cmdExcelCoupons)
        Me.Label49.Name = "Label49"
        pnlLayout.Controls.Add(Me.Label49)
        Me.cmdExcelBannerAds.Name = "cmdExcelBannerAds"
        pnlLayout.Controls.Add(Me.cmdExcelBannerAds)
        Me.GroupBox4.Name = "GroupBox4"
        pnlLayout.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Name = "GroupBox5"
        pnlLayout.Controls.Add(Me.GroupBox5)
        Me.rdoNew.Name = "rdoNew"
        pnlLayout.Controls.Add(Me.rdoNew)
        Me.rdoEdit.Name = "rdoEdit"
        pnlLayout.Controls.Add(Me.rdoEdit)
        Me.lnkViewURL.Name = "lnkViewURL"
        pnlLayout.Controls.Add(Me.lnkViewURL)
        Me.Label78.Name = "Label78"
        pnlLayout.Controls.Add(Me.Label78)
        Me.txtProfileURLID.Name = "txtProfileURLID"
        pnlLayout.Controls.Add(Me.txtProfileURLID)
        Me.txtProfileURL.Name = "txtProfileURL"
        pnlLayout.Controls.Add(Me.txtProfileURL)
        Me.Label81.Name = "Label81"
        pnlLayout.Controls.Add(Me.Label81)
        Me.ddURLType.Name = "ddURLType"
        pnlLayout.Controls.Add(Me.ddURLType)
        Me.Label82.Name = "Label82"
        pnlLayout.Controls.Add(Me.Label82)
        Me.cmdSaveProfileURL.Name = "cmdSaveProfileURL"
        pnlLayout.Controls.Add(Me.cmdSaveProfileURL)
        Me.lblImage.Name = "lblImage"
        pnlLayout.Controls.Add(Me.lblImage)
        Me.GroupBox6.Name = "GroupBox6"
        pnlLayout.Controls.Add(Me.GroupBox6)
        Me.Label86.Name = "Label86"
        pnlLayout.Controls.Add(Me.Label86)
        Me.txtWidgetID.Name = "txtWidgetID"
        pnlLayout.Controls.Add(Me.txtWidgetID)
        Me.cmdSaveWidget.Name = "cmdSaveWidget"
        pnlLayout.Controls.Add(Me.cmdSaveWidget)
        Me.Label85.Name = "Label85"
        pnlLayout.Controls.Add(Me.Label85)
        Me.txtWidgetName.Name = "txtWidgetName"
        pnlLayout.Controls.Add(Me.txtWidgetName)
        Me.Label84.Name = "Label84"
        pnlLayout.Controls.Add(Me.Label84)
        Me.ddWidgetType.Name = "ddWidgetType"
        pnlLayout.Controls.Add(Me.ddWidgetType)
        Me.GroupBox7.Name = "GroupBox7"
        pnlLayout.Controls.Add(Me.GroupBox7)
        Me.dgCoupons.Name = "dgCoupons"
        ' the profile's coupons, as the code fills them and reads the grid's rows
        Me.dgCoupons.DataSource = Me.DsCoupon1
        Me.dgCoupons.DataMember = "Coupon"
        pnlLayout.Controls.Add(Me.dgCoupons)
        Me.dgBannerAds.Name = "dgBannerAds"
        ' the profile's banner ads, as the code fills them and reads the grid's rows
        Me.dgBannerAds.DataSource = Me.DsBanners1
        Me.dgBannerAds.DataMember = "Banners"
        pnlLayout.Controls.Add(Me.dgBannerAds)
        Me.dgProfileURLs.Name = "dgProfileURLs"
        ' the profile's URLs, as the code fills them and reads the grid's rows
        Me.dgProfileURLs.DataSource = Me.DsProfileURLs1
        Me.dgProfileURLs.DataMember = "ProfileURL"
        pnlLayout.Controls.Add(Me.dgProfileURLs)
        Me.dgProfileWidgets.Name = "dgProfileWidgets"
        ' the profile's widgets, as the code fills them and reads the grid's rows
        Me.dgProfileWidgets.DataSource = Me.DsProfileWidget1
        Me.dgProfileWidgets.DataMember = "ProfileWidgets"
        pnlLayout.Controls.Add(Me.dgProfileWidgets)
        Me.rdoNewWidget.Name = "rdoNewWidget"
        pnlLayout.Controls.Add(Me.rdoNewWidget)
        Me.rdoEditWidget.Name = "rdoEditWidget"
        pnlLayout.Controls.Add(Me.rdoEditWidget)
        Me.Label83.Name = "Label83"
        pnlLayout.Controls.Add(Me.Label83)
        Me.rtWidgetHTML.Name = "rtWidgetHTML"
        pnlLayout.Controls.Add(Me.rtWidgetHTML)
        Me.Label87.Name = "Label87"
        pnlLayout.Controls.Add(Me.Label87)
        Me.Label88.Name = "Label88"
        pnlLayout.Controls.Add(Me.Label88)
        Me.lnkSocialNetworkProfile.Name = "lnkSocialNetworkProfile"
        pnlLayout.Controls.Add(Me.lnkSocialNetworkProfile)
        Me.lblIGPortalTitle.Name = "lblIGPortalTitle"
        pnlLayout.Controls.Add(Me.lblIGPortalTitle)
        Me.lblAlternateUsername.Name = "lblAlternateUsername"
        pnlLayout.Controls.Add(Me.lblAlternateUsername)
        Me.wbSocialNetworks.Name = "wbSocialNetworks"
        pnlLayout.Controls.Add(Me.wbSocialNetworks)
        Me.dgWebContent.Name = "dgWebContent"
        ' the profile's web content, as the code fills them and reads the grid's rows
        Me.dgWebContent.DataSource = Me.DsWebContent1
        Me.dgWebContent.DataMember = "WebContent"
        pnlLayout.Controls.Add(Me.dgWebContent)
        Me.btnImageUpload.Name = "btnImageUpload"
        pnlLayout.Controls.Add(Me.btnImageUpload)
        Me.pbProfileImage.Name = "pbProfileImage"
        pnlLayout.Controls.Add(Me.pbProfileImage)
        Me.bntImageRemove.Name = "bntImageRemove"
        pnlLayout.Controls.Add(Me.bntImageRemove)
        Me.lblContentRecordsDisabledOverlay.Name = "lblContentRecordsDisabledOverlay"
        pnlLayout.Controls.Add(Me.lblContentRecordsDisabledOverlay)
        Me.lblBannerAdsDisabledOverlay.Name = "lblBannerAdsDisabledOverlay"
        pnlLayout.Controls.Add(Me.lblBannerAdsDisabledOverlay)
        Me.lnkResetPassword.Name = "lnkResetPassword"
        pnlLayout.Controls.Add(Me.lnkResetPassword)
        Me.PictureBox1.Name = "PictureBox1"
        pnlLayout.Controls.Add(Me.PictureBox1)
        Me.btnSaveCredentials.Name = "btnSaveCredentials"
        pnlLayout.Controls.Add(Me.btnSaveCredentials)
        Me.btnEditCredentials.Name = "btnEditCredentials"
        pnlLayout.Controls.Add(Me.btnEditCredentials)
        Me.btnCancelEditCredentials.Name = "btnCancelEditCredentials"
        pnlLayout.Controls.Add(Me.btnCancelEditCredentials)
        Me.dgSocialNetworkLatestActivity.Name = "dgSocialNetworkLatestActivity"
        pnlLayout.Controls.Add(Me.dgSocialNetworkLatestActivity)
        Me.TabPage13.Name = "TabPage13"
        Me.TabControl3.Controls.Add(Me.TabPage13)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabPage17.Name = "TabPage17"
        Me.TabControl3.Controls.Add(Me.TabPage17)
        Me.TabPage18.Name = "TabPage18"
        Me.TabControl3.Controls.Add(Me.TabPage18)
        Me.tpSocialNetwork.Name = "tpSocialNetwork"
        Me.TabControl3.Controls.Add(Me.tpSocialNetwork)
        Me.tpSocialNetworks.Name = "tpSocialNetworks"
        Me.TabControl3.Controls.Add(Me.tpSocialNetworks)
        Me.tpProfileImage.Name = "tpProfileImage"
        Me.TabControl3.Controls.Add(Me.tpProfileImage)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmProfilesMainWeb"
    End Sub

End Class
