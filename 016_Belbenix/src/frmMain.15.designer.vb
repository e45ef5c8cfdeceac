Partial Class frmMain
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ChangeYourPasswordToolStripMenuItem.Image = CType(resources.GetObject("ChangeYourPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChangeYourPasswordToolStripMenuItem.Name = "ChangeYourPasswordToolStripMenuItem"
        Me.ChangeYourPasswordToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ChangeYourPasswordToolStripMenuItem.Text = "Change Your Password"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(247, 6)
        '
        'UpdateHelpFilesToolStripMenuItem
        '
        Me.UpdateHelpFilesToolStripMenuItem.Name = "UpdateHelpFilesToolStripMenuItem"
        Me.UpdateHelpFilesToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.UpdateHelpFilesToolStripMenuItem.Text = "Update Help Files"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(247, 6)
        '
        'TraceRouteTroubleshooterToolStripMenuItem
        '
        Me.TraceRouteTroubleshooterToolStripMenuItem.Name = "TraceRouteTroubleshooterToolStripMenuItem"
        Me.TraceRouteTroubleshooterToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.TraceRouteTroubleshooterToolStripMenuItem.Text = "Trace Route Troubleshooter"
        '
        'TestYourConnectionSpeedToolStripMenuItem
        '
        Me.TestYourConnectionSpeedToolStripMenuItem.Image = CType(resources.GetObject("TestYourConnectionSpeedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TestYourConnectionSpeedToolStripMenuItem.Name = "TestYourConnectionSpeedToolStripMenuItem"
        Me.TestYourConnectionSpeedToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.TestYourConnectionSpeedToolStripMenuItem.Text = "Test Your Connection Speed"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(247, 6)
        '
        'CreateDemoDBToolStripMenuItem
        '
        Me.CreateDemoDBToolStripMenuItem.Name = "CreateDemoDBToolStripMenuItem"
        Me.CreateDemoDBToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CreateDemoDBToolStripMenuItem.Text = "Create Demo DB..."
        Me.CreateDemoDBToolStripMenuItem.Visible = False
        '
        'GetScreenShotToolStripMenuItem
        '
        Me.GetScreenShotToolStripMenuItem.Name = "GetScreenShotToolStripMenuItem"
        Me.GetScreenShotToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.GetScreenShotToolStripMenuItem.Text = "Get ScreenShot"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(247, 6)
        '
        'BelbeNixNewsToolStripMenuItem
        '
        Me.BelbeNixNewsToolStripMenuItem.Name = "BelbeNixNewsToolStripMenuItem"
        Me.BelbeNixNewsToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.BelbeNixNewsToolStripMenuItem.Text = "Belbenix News"
        '
        'SeeLatestEnhancementsToolStripMenuItem
        '
        Me.SeeLatestEnhancementsToolStripMenuItem.Name = "SeeLatestEnhancementsToolStripMenuItem"
        Me.SeeLatestEnhancementsToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SeeLatestEnhancementsToolStripMenuItem.Text = "See Latest Release Notes..."
        '
        'BelbeNixCommunityToolStripMenuItem
        '
        Me.BelbeNixCommunityToolStripMenuItem.Image = CType(resources.GetObject("BelbeNixCommunityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BelbeNixCommunityToolStripMenuItem.Name = "BelbeNixCommunityToolStripMenuItem"
        Me.BelbeNixCommunityToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.BelbeNixCommunityToolStripMenuItem.Text = "BelbeNix Community..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(247, 6)
        '
        'AboutBelbeNixToolStripMenuItem
        '
        Me.AboutBelbeNixToolStripMenuItem.Image = CType(resources.GetObject("AboutBelbeNixToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutBelbeNixToolStripMenuItem.Name = "AboutBelbeNixToolStripMenuItem"
        Me.AboutBelbeNixToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AboutBelbeNixToolStripMenuItem.Text = "About BelbeNix..."
        '
        'BreakOutToolStripMenuItem
        '
        Me.BreakOutToolStripMenuItem.Name = "BreakOutToolStripMenuItem"
        Me.BreakOutToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.BreakOutToolStripMenuItem.Text = "Break Out!"
        '
        'TaosEasterEggToolStripMenuItem
        '
        Me.TaosEasterEggToolStripMenuItem.Name = "TaosEasterEggToolStripMenuItem"
        Me.TaosEasterEggToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TaosEasterEggToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.TaosEasterEggToolStripMenuItem.Text = "Kim's Easter Egg"
        Me.TaosEasterEggToolStripMenuItem.Visible = False
        '
        'AdCampaignsMenuItem
        '
        Me.AdCampaignsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdCampaignsToolStripMenuItem, Me.ToolStripSeparator12, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripSeparator48, Me.AdCampaignAgreementTypesToolStripMenuItem, Me.AdCampaignAgreementClassesToolStripMenuItem, Me.AdCampaignTypesToolStripMenuItem, Me.AdCampaignPhasesToolStripMenuItem, Me.ToolStripSeparator49, Me.AdUnitTypesToolStripMenuItem, Me.AssignAvailableAdUnitTypesToolStripMenuItem})
        Me.AdCampaignsMenuItem.Name = "AdCampaignsMenuItem"
        Me.AdCampaignsMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.AdCampaignsMenuItem.Text = "Ad Campaigns"
        '
        'AdCampaignsToolStripMenuItem
        '
        Me.AdCampaignsToolStripMenuItem.Name = "AdCampaignsToolStripMenuItem"
        Me.AdCampaignsToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdCampaignsToolStripMenuItem.Text = "Ad Campaigns"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(263, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem16.Text = "Ad Campaign Dashboard"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem17.Text = "Ad Campaign Order Form"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(263, 6)
        '
        'AdCampaignAgreementTypesToolStripMenuItem
        '
        Me.AdCampaignAgreementTypesToolStripMenuItem.Name = "AdCampaignAgreementTypesToolStripMenuItem"
        Me.AdCampaignAgreementTypesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdCampaignAgreementTypesToolStripMenuItem.Text = "Ad Campaign Agreement Types"
        '
        'AdCampaignAgreementClassesToolStripMenuItem
        '
        Me.AdCampaignAgreementClassesToolStripMenuItem.Name = "AdCampaignAgreementClassesToolStripMenuItem"
        Me.AdCampaignAgreementClassesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdCampaignAgreementClassesToolStripMenuItem.Text = "Ad Campaign Agreement Classes"
        '
        'AdCampaignTypesToolStripMenuItem
        '
        Me.AdCampaignTypesToolStripMenuItem.Name = "AdCampaignTypesToolStripMenuItem"
        Me.AdCampaignTypesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdCampaignTypesToolStripMenuItem.Text = "Ad Campaign Types"
        '
        'AdCampaignPhasesToolStripMenuItem
        '
        Me.AdCampaignPhasesToolStripMenuItem.Name = "AdCampaignPhasesToolStripMenuItem"
        Me.AdCampaignPhasesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdCampaignPhasesToolStripMenuItem.Text = "Ad Campaign Phases"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(263, 6)
        '
        'AdUnitTypesToolStripMenuItem
        '
        Me.AdUnitTypesToolStripMenuItem.Name = "AdUnitTypesToolStripMenuItem"
        Me.AdUnitTypesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AdUnitTypesToolStripMenuItem.Text = "Ad Unit Types"
        '
        'AssignAvailableAdUnitTypesToolStripMenuItem
        '
        Me.AssignAvailableAdUnitTypesToolStripMenuItem.Name = "AssignAvailableAdUnitTypesToolStripMenuItem"
        Me.AssignAvailableAdUnitTypesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.AssignAvailableAdUnitTypesToolStripMenuItem.Text = "Assign Ad Unit Types"
        '
        'VirtualURLManagementToolStripMenuItem
        '
        Me.VirtualURLManagementToolStripMenuItem.Name = "VirtualURLManagementToolStripMenuItem"
        Me.VirtualURLManagementToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'EntityDomainsToolStripMenuItem
        '
        Me.EntityDomainsToolStripMenuItem.Name = "EntityDomainsToolStripMenuItem"
        Me.EntityDomainsToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "EVRATOR_Small.ico")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 651)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 22)
        Me.StatusStrip1.TabIndex = 24
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ToolStripProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripPanel1
        '
        Me.ToolStripPanel1.Controls.Add(Me.MenuStrip1)
        Me.ToolStripPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripPanel1.Name = "ToolStripPanel1"
        Me.ToolStripPanel1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.ToolStripPanel1.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ToolStripPanel1.Size = New System.Drawing.Size(992, 24)
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "NE_897_BIG.GIF")
        Me.ImageList2.Images.SetKeyName(1, "NE_897.gif")
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'tpCommonProfiles
        '
        Me.tpCommonProfiles.AutoScroll = True
        Me.tpCommonProfiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpCommonProfiles.Controls.Add(Me.ToolStripPanelCommonProfiles)
        Me.tpCommonProfiles.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpCommonProfiles.Location = New System.Drawing.Point(4, 23)
        Me.tpCommonProfiles.Name = "tpCommonProfiles"
        Me.tpCommonProfiles.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCommonProfiles.Size = New System.Drawing.Size(173, 400)
        Me.tpCommonProfiles.TabIndex = 1
        Me.tpCommonProfiles.Text = "Profiles"
        Try
            Me.ToolTip1.SetToolTip(Me.tpCommonProfiles, "Recently viewed profiles")
        Catch ex As InvalidOperationException

        End Try
        Me.tpCommonProfiles.ToolTipText = "Recently viewed profiles"
        Me.tpCommonProfiles.UseVisualStyleBackColor = True
        '
        'ToolStripPanelCommonProfiles
        '
        Me.ToolStripPanelCommonProfiles.Controls.Add(Me.ToolStripCommonProfiles)
        Me.ToolStripPanelCommonProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripPanelCommonProfiles.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripPanelCommonProfiles.Name = "ToolStripPanelCommonProfiles"
        Me.ToolStripPanelCommonProfiles.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ToolStripPanelCommonProfiles.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripPanelCommonProfiles.RowMargin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ToolStripPanelCommonProfiles.Size = New System.Drawing.Size(165, 392)
        '
        'ToolStripCommonProfiles
        '
        Me.ToolStripCommonProfiles.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripCommonProfiles.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripCommonProfiles.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripCommonProfiles.Name = "ToolStripCommonProfiles"
        Me.ToolStripCommonProfiles.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripCommonProfiles.Size = New System.Drawing.Size(26, 392)
        Me.ToolStripCommonProfiles.Stretch = True
        Me.ToolStripCommonProfiles.TabIndex = 0
        '
        'tpCommonReports
        '
        Me.tpCommonReports.AutoScroll = True
        Me.tpCommonReports.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpCommonReports.Controls.Add(Me.ToolStripPanelCommonReports)
        Me.tpCommonReports.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpCommonReports.Location = New System.Drawing.Point(4, 22)
        Me.tpCommonReports.Name = "tpCommonReports"
        Me.tpCommonReports.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCommonReports.Size = New System.Drawing.Size(173, 401)
        Me.tpCommonReports.TabIndex = 0
        Me.tpCommonReports.Text = "Reports"
        Try
            Me.ToolTip1.SetToolTip(Me.tpCommonReports, "Frequently viewed reports")
        Catch ex As InvalidOperationException

        End Try
        Me.tpCommonReports.ToolTipText = "Frequently viewed reports"
        Me.tpCommonReports.UseVisualStyleBackColor = True
        '
        'ToolStripPanelCommonReports
        '
        Me.ToolStripPanelCommonReports.Controls.Add(Me.toolstripCommonReports)
        Me.ToolStripPanelCommonReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripPanelCommonReports.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripPanelCommonReports.Name = "ToolStripPanelCommonReports"
        Me.ToolStripPanelCommonReports.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ToolStripPanelCommonReports.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripPanelCommonReports.RowMargin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ToolStripPanelCommonReports.Size = New System.Drawing.Size(165, 393)
        '
        'toolstripCommonReports
        '
        Me.toolstripCommonReports.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripCommonReports.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripCommonReports.Location = New System.Drawing.Point(0, 0)
        Me.toolstripCommonReports.Name = "toolstripCommonReports"
        Me.toolstripCommonReports.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripCommonReports.Size = New System.Drawing.Size(26, 393)
        Me.toolstripCommonReports.Stretch = True
        Me.toolstripCommonReports.TabIndex = 0
        '
        'tpCommonTasks
        '
        Me.tpCommonTasks.AutoScroll = True
        Me.tpCommonTasks.Controls.Add(Me.splitTasksContainer)
        Me.tpCommonTasks.Location = New System.Drawing.Point(4, 22)
        Me.tpCommonTasks.Name = "tpCommonTasks"
        Me.tpCommonTasks.Size = New System.Drawing.Size(173, 401)
        Me.tpCommonTasks.TabIndex = 2
        Me.tpCommonTasks.Text = "Tasks"
        Try
            Me.ToolTip1.SetToolTip(Me.tpCommonTasks, "Recently viewed tasks")
        Catch ex As InvalidOperationException

        End Try
        Me.tpCommonTasks.ToolTipText = "Recently viewed tasks"
        Me.tpCommonTasks.UseVisualStyleBackColor = True
        '
        'splitTasksContainer
        '
        Me.splitTasksContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTasksContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splitTasksContainer.Location = New System.Drawing.Point(0, 0)
        Me.splitTasksContainer.Name = "splitTasksContainer"
        Me.splitTasksContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitTasksContainer.Panel1
        '
        Me.splitTasksContainer.Panel1.Controls.Add(Me.pnlQuickTasks)
        '
        'splitTasksContainer.Panel2
        '
        Me.splitTasksContainer.Panel2.Controls.Add(Me.txtQuickTaskId)
        Me.splitTasksContainer.Panel2.Controls.Add(Me.lnkQuickTaskView)
        Me.splitTasksContainer.Size = New System.Drawing.Size(173, 401)
        Me.splitTasksContainer.SplitterDistance = 371
        Me.splitTasksContainer.TabIndex = 5
        '
        'pnlQuickTasks
        '
        Me.pnlQuickTasks.Controls.Add(Me.toolstrippanelCommonTasks)
        Me.pnlQuickTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlQuickTasks.Location = New System.Drawing.Point(0, 0)
        Me.pnlQuickTasks.Name = "pnlQuickTasks"
        Me.pnlQuickTasks.Size = New System.Drawing.Size(173, 371)
        Me.pnlQuickTasks.TabIndex = 4
        '
        'toolstrippanelCommonTasks
        '
        Me.toolstrippanelCommonTasks.Controls.Add(Me.toolstripCommonTasks)
        Me.toolstrippanelCommonTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.toolstrippanelCommonTasks.Location = New System.Drawing.Point(0, 0)
        Me.toolstrippanelCommonTasks.Name = "toolstrippanelCommonTasks"
        Me.toolstrippanelCommonTasks.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.toolstrippanelCommonTasks.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstrippanelCommonTasks.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.toolstrippanelCommonTasks.Size = New System.Drawing.Size(173, 371)
        '
        'toolstripCommonTasks
        '
        Me.toolstripCommonTasks.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripCommonTasks.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripCommonTasks.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.toolstripCommonTasks.Location = New System.Drawing.Point(0, 0)
        Me.toolstripCommonTasks.Name = "toolstripCommonTasks"
        Me.toolstripCommonTasks.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripCommonTasks.Size = New System.Drawing.Size(173, 102)
        Me.toolstripCommonTasks.Stretch = True
        Me.toolstripCommonTasks.TabIndex = 0
        '
        'txtQuickTaskId
        '
        Me.txtQuickTaskId.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtQuickTaskId.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtQuickTaskId.Location = New System.Drawing.Point(2, 1)
        Me.txtQuickTaskId.Name = "txtQuickTaskId"
        Me.txtQuickTaskId.Size = New System.Drawing.Size(123, 22)
        Me.txtQuickTaskId.TabIndex = 1
        Me.txtQuickTaskId.Text = "Enter Task ID"
        '
        'lnkQuickTaskView
        '
        Me.lnkQuickTaskView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkQuickTaskView.AutoSize = True
        Me.lnkQuickTaskView.Location = New System.Drawing.Point(131, 4)
        Me.lnkQuickTaskView.Name = "lnkQuickTaskView"
        Me.lnkQuickTaskView.Size = New System.Drawing.Size(37, 14)
        Me.lnkQuickTaskView.TabIndex = 2
        Me.lnkQuickTaskView.TabStop = True
        Me.lnkQuickTaskView.Text = "View"
        '
        'pnlCommonTasks
        '
        Me.pnlCommonTasks.Controls.Add(Me.picboxMyNavigationVert)
        Me.pnlCommonTasks.Controls.Add(Me.picboxMyNavigationHor)
        Me.pnlCommonTasks.Controls.Add(Me.lnkRefreshMyNavigation)
        Me.pnlCommonTasks.Controls.Add(Me.cmdMyNavigationView)
        Me.pnlCommonTasks.Controls.Add(Me.SplitContainer1)
        Me.pnlCommonTasks.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCommonTasks.Location = New System.Drawing.Point(0, 24)
        Me.pnlCommonTasks.Name = "pnlCommonTasks"
        Me.pnlCommonTasks.Size = New System.Drawing.Size(189, 627)
        Me.pnlCommonTasks.TabIndex = 29
        '
        'picboxMyNavigationVert
        '
        Me.picboxMyNavigationVert.Image = CType(resources.GetObject("picboxMyNavigationVert.Image"), System.Drawing.Image)
        Me.picboxMyNavigationVert.Location = New System.Drawing.Point(7, 31)
        Me.picboxMyNavigationVert.Name = "picboxMyNavigationVert"
        Me.picboxMyNavigationVert.Size = New System.Drawing.Size(29, 155)
        Me.picboxMyNavigationVert.TabIndex = 4
        Me.picboxMyNavigationVert.TabStop = False
        Me.picboxMyNavigationVert.Visible = False
        '
        'picboxMyNavigationHor
        '
        Me.picboxMyNavigationHor.Image = CType(resources.GetObject("picboxMyNavigationHor.Image"), System.Drawing.Image)
        Me.picboxMyNavigationHor.InitialImage = Nothing
        Me.picboxMyNavigationHor.Location = New System.Drawing.Point(7, 7)
        Me.picboxMyNavigationHor.Name = "picboxMyNavigationHor"
        Me.picboxMyNavigationHor.Size = New System.Drawing.Size(100, 18)
        Me.picboxMyNavigationHor.TabIndex = 4
        Me.picboxMyNavigationHor.TabStop = False
        '
        'lnkRefreshMyNavigation
        '
        Me.lnkRefreshMyNavigation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkRefreshMyNavigation.AutoSize = True
        Me.lnkRefreshMyNavigation.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.lnkRefreshMyNavigation.Location = New System.Drawing.Point(144, 25)
        Me.lnkRefreshMyNavigation.Name = "lnkRefreshMyNavigation"
        Me.lnkRefreshMyNavigation.Size = New System.Drawing.Size(44, 12)
        Me.lnkRefreshMyNavigation.TabIndex = 2
        Me.lnkRefreshMyNavigation.TabStop = True
        Me.lnkRefreshMyNavigation.Text = "refresh"
        '
        'cmdMyNavigationView
        '
        Me.cmdMyNavigationView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMyNavigationView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMyNavigationView.Location = New System.Drawing.Point(149, 2)
        Me.cmdMyNavigationView.Name = "cmdMyNavigationView"
        Me.cmdMyNavigationView.Size = New System.Drawing.Size(38, 23)
        Me.cmdMyNavigationView.TabIndex = 1
        Me.cmdMyNavigationView.Text = "<<"
        Me.cmdMyNavigationView.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 40)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkLatestReleaseNotes)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkSupportRequest)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkSupportCaseHistory)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkTrainingVideos)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lnkKnowledgeBase)
        Me.SplitContainer1.Size = New System.Drawing.Size(183, 582)
        Me.SplitContainer1.SplitterDistance = 429
        Me.SplitContainer1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpCommonProfiles)
        Me.TabControl1.Controls.Add(Me.tpCommonReports)
        Me.TabControl1.Controls.Add(Me.tpCommonTasks)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(181, 427)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 2
        '
        'lnkLatestReleaseNotes
        '
        Me.lnkLatestReleaseNotes.AutoSize = True
        Me.lnkLatestReleaseNotes.Location = New System.Drawing.Point(5, 74)
        Me.lnkLatestReleaseNotes.Name = "lnkLatestReleaseNotes"
        Me.lnkLatestReleaseNotes.Size = New System.Drawing.Size(170, 14)
        Me.lnkLatestReleaseNotes.TabIndex = 5
        Me.lnkLatestReleaseNotes.TabStop = True
        Me.lnkLatestReleaseNotes.Text = "See Latest Release Notes"
        '
        'lnkSupportRequest
        '
        Me.lnkSupportRequest.AutoSize = True
        Me.lnkSupportRequest.Location = New System.Drawing.Point(6, 123)
        Me.lnkSupportRequest.Name = "lnkSupportRequest"
        Me.lnkSupportRequest.Size = New System.Drawing.Size(160, 14)
        Me.lnkSupportRequest.TabIndex = 4
        Me.lnkSupportRequest.TabStop = True
        Me.lnkSupportRequest.Text = "Submit Support Request"
        '
        'lnkSupportCaseHistory
        '
        Me.lnkSupportCaseHistory.AutoSize = True
        Me.lnkSupportCaseHistory.Location = New System.Drawing.Point(6, 98)
        Me.lnkSupportCaseHistory.Name = "lnkSupportCaseHistory"
        Me.lnkSupportCaseHistory.Size = New System.Drawing.Size(175, 14)
        Me.lnkSupportCaseHistory.TabIndex = 3
        Me.lnkSupportCaseHistory.TabStop = True
        Me.lnkSupportCaseHistory.Text = "View Support Case History"
        '
        'lnkTrainingVideos
        '
        Me.lnkTrainingVideos.AutoSize = True
        Me.lnkTrainingVideos.Location = New System.Drawing.Point(6, 50)
        Me.lnkTrainingVideos.Name = "lnkTrainingVideos"
        Me.lnkTrainingVideos.Size = New System.Drawing.Size(127, 14)
        Me.lnkTrainingVideos.TabIndex = 2
        Me.lnkTrainingVideos.TabStop = True
        Me.lnkTrainingVideos.Text = "BelbeNix University"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Help Links"
        '
        'lnkKnowledgeBase
        '
        Me.lnkKnowledgeBase.AutoSize = True
        Me.lnkKnowledgeBase.Location = New System.Drawing.Point(6, 25)
        Me.lnkKnowledgeBase.Name = "lnkKnowledgeBase"
        Me.lnkKnowledgeBase.Size = New System.Drawing.Size(170, 14)
        Me.lnkKnowledgeBase.TabIndex = 0
        Me.lnkKnowledgeBase.TabStop = True
        Me.lnkKnowledgeBase.Text = "BelbeNix Knowledge Base"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(189, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 627)
        Me.Splitter1.TabIndex = 30
        Me.Splitter1.TabStop = False
        '
        'DsTasks1
        '
        Me.DsTasks1.DataSetName = "dsTasks"
        Me.DsTasks1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsTasks1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SocialMediaPreferencesToolStripMenuItem
        '
        Me.SocialMediaPreferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TwitterSettingsToolStripMenuItem})
        Me.SocialMediaPreferencesToolStripMenuItem.Name = "SocialMediaPreferencesToolStripMenuItem"
        Me.SocialMediaPreferencesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.SocialMediaPreferencesToolStripMenuItem.Text = "Social Media Preferences"
        '
        'TwitterSettingsToolStripMenuItem
        '
        Me.TwitterSettingsToolStripMenuItem.Name = "TwitterSettingsToolStripMenuItem"
        Me.TwitterSettingsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.TwitterSettingsToolStripMenuItem.Text = "Twitter Settings"
        '
        'frmMain
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(992, 673)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlCommonTasks)
        Me.Controls.Add(Me.ToolStripPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtUsernum)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelbeNix CONNECT"
        CType(Me.dsDataDump, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripPanel1.ResumeLayout(False)
        Me.ToolStripPanel1.PerformLayout()
        Me.tpCommonProfiles.ResumeLayout(False)
        Me.tpCommonProfiles.PerformLayout()
        Me.ToolStripPanelCommonProfiles.ResumeLayout(False)
        Me.ToolStripPanelCommonProfiles.PerformLayout()
        Me.tpCommonReports.ResumeLayout(False)
        Me.tpCommonReports.PerformLayout()
        Me.ToolStripPanelCommonReports.ResumeLayout(False)
        Me.ToolStripPanelCommonReports.PerformLayout()
        Me.tpCommonTasks.ResumeLayout(False)
        Me.splitTasksContainer.Panel1.ResumeLayout(False)
        Me.splitTasksContainer.Panel2.ResumeLayout(False)
        Me.splitTasksContainer.Panel2.PerformLayout()
        Me.splitTasksContainer.ResumeLayout(False)
        Me.pnlQuickTasks.ResumeLayout(False)
        Me.pnlQuickTasks.PerformLayout()
        Me.toolstrippanelCommonTasks.ResumeLayout(False)
        Me.toolstrippanelCommonTasks.PerformLayout()
        Me.pnlCommonTasks.ResumeLayout(False)
        Me.pnlCommonTasks.PerformLayout()
        CType(Me.picboxMyNavigationVert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picboxMyNavigationHor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        CType(Me.DsTasks1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
