<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmURLDialogPicker
    Inherits Belbenix.WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmURLDialogPicker))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Root")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Root")
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.daWebContentSelect = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.DsWebContentSelect1 = New Belbenix.dsWebContentSelect
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuApprove = New System.Windows.Forms.MenuItem
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.tvWebContent = New System.Windows.Forms.TreeView
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ddSubCategory = New System.Windows.Forms.ComboBox
        Me.DsSubCategoryPickList1 = New Belbenix.dsSubCategoryPickList
        Me.ddCategory = New System.Windows.Forms.ComboBox
        Me.DsCategoryPickList1 = New Belbenix.dsCategoryPickList
        Me.rdoSubCategoryDirectoryListing = New System.Windows.Forms.RadioButton
        Me.rdoMembersOnlyCalendarStartPage = New System.Windows.Forms.RadioButton
        Me.rdoInternalCalendarStartPage = New System.Windows.Forms.RadioButton
        Me.rdoCommunityCalendarStartPage = New System.Windows.Forms.RadioButton
        Me.rdoPortalLogin = New System.Windows.Forms.RadioButton
        Me.rdoCategoryDirectoryListing = New System.Windows.Forms.RadioButton
        Me.rdoEventsStartPage = New System.Windows.Forms.RadioButton
        Me.rdoCouponList = New System.Windows.Forms.RadioButton
        Me.rdoDirectorySearchPage = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tvWebFiles = New System.Windows.Forms.TreeView
        Me.cmdAccept = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.chkReturnAsHREF = New System.Windows.Forms.CheckBox
        Me.txtDisplayText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkRootRelative = New System.Windows.Forms.CheckBox
        CType(Me.DsWebContentSelect1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DsSubCategoryPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCategoryPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "FolderClose.bmp")
        Me.ImageList1.Images.SetKeyName(1, "FolderOpen.bmp")
        Me.ImageList1.Images.SetKeyName(2, "WebFile.bmp")
        Me.ImageList1.Images.SetKeyName(3, "WebControl.bmp")
        Me.ImageList1.Images.SetKeyName(4, "WebDocument.bmp")
        Me.ImageList1.Images.SetKeyName(5, "Document.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Web_HTML.ico")
        Me.ImageList1.Images.SetKeyName(7, "media.jpg")
        Me.ImageList1.Images.SetKeyName(8, "document.ico")
        Me.ImageList1.Images.SetKeyName(9, "rc_tif.ico")
        Me.ImageList1.Images.SetKeyName(10, "rc_html.ico")
        Me.ImageList1.Images.SetKeyName(11, "fonfile.ico")
        Me.ImageList1.Images.SetKeyName(12, "rss.jpg")
        Me.ImageList1.Images.SetKeyName(13, "excel.jpg")
        Me.ImageList1.Images.SetKeyName(14, "pdf.jpg")
        Me.ImageList1.Images.SetKeyName(15, "word.jpg")
        Me.ImageList1.Images.SetKeyName(16, "graphicon.jpg")
        '
        'daWebContentSelect
        '
        Me.daWebContentSelect.SelectCommand = Me.SqlSelectCommand1
        Me.daWebContentSelect.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "WebContent", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProfileName", "ProfileName"), New System.Data.Common.DataColumnMapping("ApprovedByName", "ApprovedByName"), New System.Data.Common.DataColumnMapping("ContentID", "ContentID"), New System.Data.Common.DataColumnMapping("ContentTitle", "ContentTitle"), New System.Data.Common.DataColumnMapping("ContentDescr", "ContentDescr"), New System.Data.Common.DataColumnMapping("ContentFormat", "ContentFormat"), New System.Data.Common.DataColumnMapping("FileType", "FileType"), New System.Data.Common.DataColumnMapping("ContentTypeID", "ContentTypeID"), New System.Data.Common.DataColumnMapping("ContentFile", "ContentFile"), New System.Data.Common.DataColumnMapping("HTML", "HTML"), New System.Data.Common.DataColumnMapping("ReferralType", "ReferralType"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("Expires", "Expires"), New System.Data.Common.DataColumnMapping("DateExpires", "DateExpires"), New System.Data.Common.DataColumnMapping("Approved", "Approved"), New System.Data.Common.DataColumnMapping("ApprovedBy", "ApprovedBy"), New System.Data.Common.DataColumnMapping("ApprovedDate", "ApprovedDate"), New System.Data.Common.DataColumnMapping("RestrictForMembersOnly", "RestrictForMembersOnly"), New System.Data.Common.DataColumnMapping("RestrcitForAffiliations", "RestrcitForAffiliations"), New System.Data.Common.DataColumnMapping("MenuText", "MenuText"), New System.Data.Common.DataColumnMapping("MetaKeywords", "MetaKeywords"), New System.Data.Common.DataColumnMapping("MetaDescription", "MetaDescription"), New System.Data.Common.DataColumnMapping("PageTitle", "PageTitle")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        '
        'DsWebContentSelect1
        '
        Me.DsWebContentSelect1.DataSetName = "dsWebContentSelect"
        Me.DsWebContentSelect1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.mnuApprove})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuApprove
        '
        Me.mnuApprove.Index = 2
        Me.mnuApprove.Text = "Approve Selected Web Content"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "View Selected Web Content"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "Approve Selected Web Content"
        '
        'tvWebContent
        '
        Me.tvWebContent.BackColor = System.Drawing.SystemColors.Window
        Me.tvWebContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvWebContent.ImageIndex = 0
        Me.tvWebContent.ImageList = Me.ImageList1
        Me.tvWebContent.Location = New System.Drawing.Point(3, 3)
        Me.tvWebContent.Name = "tvWebContent"
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "Root"
        Me.tvWebContent.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.tvWebContent.SelectedImageIndex = 0
        Me.tvWebContent.Size = New System.Drawing.Size(670, 342)
        Me.tvWebContent.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 14)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Selected URL:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 55)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(684, 375)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tvWebContent)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(676, 348)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Web Content Record URL"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ddSubCategory)
        Me.TabPage3.Controls.Add(Me.ddCategory)
        Me.TabPage3.Controls.Add(Me.rdoSubCategoryDirectoryListing)
        Me.TabPage3.Controls.Add(Me.rdoMembersOnlyCalendarStartPage)
        Me.TabPage3.Controls.Add(Me.rdoInternalCalendarStartPage)
        Me.TabPage3.Controls.Add(Me.rdoCommunityCalendarStartPage)
        Me.TabPage3.Controls.Add(Me.rdoPortalLogin)
        Me.TabPage3.Controls.Add(Me.rdoCategoryDirectoryListing)
        Me.TabPage3.Controls.Add(Me.rdoEventsStartPage)
        Me.TabPage3.Controls.Add(Me.rdoCouponList)
        Me.TabPage3.Controls.Add(Me.rdoDirectorySearchPage)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(676, 348)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Common Web Pages"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ddSubCategory
        '
        Me.ddSubCategory.DataSource = Me.DsSubCategoryPickList1
        Me.ddSubCategory.DisplayMember = "ListingSubCategory.SubCategory"
        Me.ddSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSubCategory.FormattingEnabled = True
        Me.ddSubCategory.Location = New System.Drawing.Point(242, 60)
        Me.ddSubCategory.Name = "ddSubCategory"
        Me.ddSubCategory.Size = New System.Drawing.Size(304, 22)
        Me.ddSubCategory.TabIndex = 15
        Me.ddSubCategory.ValueMember = "ListingSubCategory.SubCategoryID"
        '
        'DsSubCategoryPickList1
        '
        Me.DsSubCategoryPickList1.DataSetName = "dsSubCategoryPickList"
        Me.DsSubCategoryPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddCategory
        '
        Me.ddCategory.DataSource = Me.DsCategoryPickList1
        Me.ddCategory.DisplayMember = "ListingCategory.Category"
        Me.ddCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCategory.FormattingEnabled = True
        Me.ddCategory.Location = New System.Drawing.Point(242, 35)
        Me.ddCategory.Name = "ddCategory"
        Me.ddCategory.Size = New System.Drawing.Size(304, 22)
        Me.ddCategory.TabIndex = 14
        Me.ddCategory.ValueMember = "ListingCategory.CategoryID"
        '
        'DsCategoryPickList1
        '
        Me.DsCategoryPickList1.DataSetName = "dsCategoryPickList"
        Me.DsCategoryPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'rdoSubCategoryDirectoryListing
        '
        Me.rdoSubCategoryDirectoryListing.Location = New System.Drawing.Point(13, 60)
        Me.rdoSubCategoryDirectoryListing.Name = "rdoSubCategoryDirectoryListing"
        Me.rdoSubCategoryDirectoryListing.Size = New System.Drawing.Size(209, 18)
        Me.rdoSubCategoryDirectoryListing.TabIndex = 13
        Me.rdoSubCategoryDirectoryListing.Text = "Subcategory Directory Listing"
        Me.rdoSubCategoryDirectoryListing.UseVisualStyleBackColor = True
        '
        'rdoMembersOnlyCalendarStartPage
        '
        Me.rdoMembersOnlyCalendarStartPage.AutoSize = True
        Me.rdoMembersOnlyCalendarStartPage.Location = New System.Drawing.Point(13, 157)
        Me.rdoMembersOnlyCalendarStartPage.Name = "rdoMembersOnlyCalendarStartPage"
        Me.rdoMembersOnlyCalendarStartPage.Size = New System.Drawing.Size(181, 17)
        Me.rdoMembersOnlyCalendarStartPage.TabIndex = 12
        Me.rdoMembersOnlyCalendarStartPage.Text = "Members Only Events Start Page"
        Me.rdoMembersOnlyCalendarStartPage.UseVisualStyleBackColor = True
        '
        'rdoInternalCalendarStartPage
        '
        Me.rdoInternalCalendarStartPage.AutoSize = True
        Me.rdoInternalCalendarStartPage.Location = New System.Drawing.Point(13, 133)
        Me.rdoInternalCalendarStartPage.Name = "rdoInternalCalendarStartPage"
        Me.rdoInternalCalendarStartPage.Size = New System.Drawing.Size(149, 17)
        Me.rdoInternalCalendarStartPage.TabIndex = 11
        Me.rdoInternalCalendarStartPage.Text = "Internal Events Start Page"
        Me.rdoInternalCalendarStartPage.UseVisualStyleBackColor = True
        '
        'rdoCommunityCalendarStartPage
        '
        Me.rdoCommunityCalendarStartPage.AutoSize = True
        Me.rdoCommunityCalendarStartPage.Location = New System.Drawing.Point(13, 109)
        Me.rdoCommunityCalendarStartPage.Name = "rdoCommunityCalendarStartPage"
        Me.rdoCommunityCalendarStartPage.Size = New System.Drawing.Size(174, 17)
        Me.rdoCommunityCalendarStartPage.TabIndex = 10
        Me.rdoCommunityCalendarStartPage.Text = "Community Calendar Start Page"
        Me.rdoCommunityCalendarStartPage.UseVisualStyleBackColor = True
        '
        'rdoPortalLogin
        '
        Me.rdoPortalLogin.AutoSize = True
        Me.rdoPortalLogin.Location = New System.Drawing.Point(13, 205)
        Me.rdoPortalLogin.Name = "rdoPortalLogin"
        Me.rdoPortalLogin.Size = New System.Drawing.Size(81, 17)
        Me.rdoPortalLogin.TabIndex = 5
        Me.rdoPortalLogin.Text = "Portal Login"
        Me.rdoPortalLogin.UseVisualStyleBackColor = True
        '
        'rdoCategoryDirectoryListing
        '
        Me.rdoCategoryDirectoryListing.AutoSize = True
        Me.rdoCategoryDirectoryListing.Location = New System.Drawing.Point(15, 36)
        Me.rdoCategoryDirectoryListing.Name = "rdoCategoryDirectoryListing"
        Me.rdoCategoryDirectoryListing.Size = New System.Drawing.Size(145, 17)
        Me.rdoCategoryDirectoryListing.TabIndex = 3
        Me.rdoCategoryDirectoryListing.Text = "Category Directory Listing"
        Me.rdoCategoryDirectoryListing.UseVisualStyleBackColor = True
        '
        'rdoEventsStartPage
        '
        Me.rdoEventsStartPage.AutoSize = True
        Me.rdoEventsStartPage.Location = New System.Drawing.Point(13, 85)
        Me.rdoEventsStartPage.Name = "rdoEventsStartPage"
        Me.rdoEventsStartPage.Size = New System.Drawing.Size(111, 17)
        Me.rdoEventsStartPage.TabIndex = 2
        Me.rdoEventsStartPage.Text = "Events Start Page"
        Me.rdoEventsStartPage.UseVisualStyleBackColor = True
        '
        'rdoCouponList
        '
        Me.rdoCouponList.AutoSize = True
        Me.rdoCouponList.Location = New System.Drawing.Point(13, 181)
        Me.rdoCouponList.Name = "rdoCouponList"
        Me.rdoCouponList.Size = New System.Drawing.Size(81, 17)
        Me.rdoCouponList.TabIndex = 1
        Me.rdoCouponList.Text = "Coupon List"
        Me.rdoCouponList.UseVisualStyleBackColor = True
        '
        'rdoDirectorySearchPage
        '
        Me.rdoDirectorySearchPage.AutoSize = True
        Me.rdoDirectorySearchPage.Location = New System.Drawing.Point(15, 12)
        Me.rdoDirectorySearchPage.Name = "rdoDirectorySearchPage"
        Me.rdoDirectorySearchPage.Size = New System.Drawing.Size(120, 17)
        Me.rdoDirectorySearchPage.TabIndex = 0
        Me.rdoDirectorySearchPage.Text = "Directory Start Page"
        Me.rdoDirectorySearchPage.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tvWebFiles)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(676, 348)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Web Site Page URL"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tvWebFiles
        '
        Me.tvWebFiles.BackColor = System.Drawing.SystemColors.Window
        Me.tvWebFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvWebFiles.ImageIndex = 0
        Me.tvWebFiles.ImageList = Me.ImageList1
        Me.tvWebFiles.Location = New System.Drawing.Point(3, 3)
        Me.tvWebFiles.Name = "tvWebFiles"
        TreeNode2.Name = "Node0"
        TreeNode2.Text = "Root"
        Me.tvWebFiles.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2})
        Me.tvWebFiles.PathSeparator = "/"
        Me.tvWebFiles.SelectedImageIndex = 0
        Me.tvWebFiles.Size = New System.Drawing.Size(670, 342)
        Me.tvWebFiles.TabIndex = 1
        '
        'cmdAccept
        '
        Me.cmdAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAccept.Location = New System.Drawing.Point(12, 436)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 23)
        Me.cmdAccept.TabIndex = 11
        Me.cmdAccept.Text = "Accept"
        Me.cmdAccept.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(93, 436)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Location = New System.Drawing.Point(12, 27)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(684, 22)
        Me.txtURL.TabIndex = 13
        '
        'chkReturnAsHREF
        '
        Me.chkReturnAsHREF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkReturnAsHREF.AutoSize = True
        Me.chkReturnAsHREF.Location = New System.Drawing.Point(227, 439)
        Me.chkReturnAsHREF.Name = "chkReturnAsHREF"
        Me.chkReturnAsHREF.Size = New System.Drawing.Size(200, 18)
        Me.chkReturnAsHREF.TabIndex = 14
        Me.chkReturnAsHREF.Text = "Return URL as html href tag"
        Me.chkReturnAsHREF.UseVisualStyleBackColor = True
        '
        'txtDisplayText
        '
        Me.txtDisplayText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisplayText.Location = New System.Drawing.Point(520, 437)
        Me.txtDisplayText.Name = "txtDisplayText"
        Me.txtDisplayText.Size = New System.Drawing.Size(169, 22)
        Me.txtDisplayText.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(431, 440)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 14)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Display Text"
        '
        'chkRootRelative
        '
        Me.chkRootRelative.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRootRelative.AutoSize = True
        Me.chkRootRelative.Location = New System.Drawing.Point(525, 3)
        Me.chkRootRelative.Name = "chkRootRelative"
        Me.chkRootRelative.Size = New System.Drawing.Size(170, 18)
        Me.chkRootRelative.TabIndex = 17
        Me.chkRootRelative.Text = "CALLANIX Root Relative URL"
        Me.chkRootRelative.UseVisualStyleBackColor = True
        '
        'frmURLDialogPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 470)
        Me.Controls.Add(Me.chkRootRelative)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDisplayText)
        Me.Controls.Add(Me.chkReturnAsHREF)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmURLDialogPicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "URL Selector"
        CType(Me.DsWebContentSelect1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DsSubCategoryPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCategoryPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents daWebContentSelect As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsWebContentSelect1 As Belbenix.dsWebContentSelect
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuApprove As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents tvWebContent As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents tvWebFiles As System.Windows.Forms.TreeView
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents rdoInternalCalendarStartPage As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCommunityCalendarStartPage As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPortalLogin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCategoryDirectoryListing As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEventsStartPage As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCouponList As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDirectorySearchPage As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMembersOnlyCalendarStartPage As System.Windows.Forms.RadioButton
    Friend WithEvents ddSubCategory As System.Windows.Forms.ComboBox
    Friend WithEvents DsSubCategoryPickList1 As Belbenix.dsSubCategoryPickList
    Friend WithEvents ddCategory As System.Windows.Forms.ComboBox
    Friend WithEvents DsCategoryPickList1 As Belbenix.dsCategoryPickList
    Friend WithEvents rdoSubCategoryDirectoryListing As System.Windows.Forms.RadioButton
    Friend WithEvents chkReturnAsHREF As System.Windows.Forms.CheckBox
    Friend WithEvents txtDisplayText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRootRelative As System.Windows.Forms.CheckBox
End Class
