' Designer code for frmTemplateManager2 that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmTemplateManager2

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel("FTP Root:")
        Me.lblFTPRoot = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel("Directory:")
        Me.lblCurrentDirectory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel("File:")
        Me.lblCurrentFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgCodes = New System.Windows.Forms.DataGrid()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tvWebMenu = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txtMenu = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMetaKeywords = New System.Windows.Forms.TextBox()
        Me.txtMetaDescription = New System.Windows.Forms.TextBox()
        Me.txtPageTitle = New System.Windows.Forms.TextBox()
        Me.txtPageName = New System.Windows.Forms.TextBox()
        Me.txtBannerAdKeyword = New System.Windows.Forms.TextBox()
        Me.chkOpenWebContent = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtWebContentTitle = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ddWebContentType = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoNewContent = New System.Windows.Forms.RadioButton()
        Me.rdoExistingContent = New System.Windows.Forms.RadioButton()
        Me.ddWebContent = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ddCallToAction = New System.Windows.Forms.ComboBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rdoChildPagesUnderChild = New System.Windows.Forms.RadioButton()
        Me.rdoChildLevel = New System.Windows.Forms.RadioButton()
        Me.rdoSameLevel = New System.Windows.Forms.RadioButton()
        Me.rdoParentLevel = New System.Windows.Forms.RadioButton()
        Me.rdoGlobalLevel = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rdoNewWindow = New System.Windows.Forms.RadioButton()
        Me.rdoExistingWindow = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtWebContentHTML = New System.Windows.Forms.TextBox()
        Me.dsWebMenu = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DsWebContent1 = New Belbenix.dsWebContent()
        Me.bsWebContent = New System.Windows.Forms.BindingSource()
        Me.daWebContent = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsWebContentSelect1 = New Belbenix.dsWebContentSelect()
        Me.DsSubCategoryPickList1 = New Belbenix.dsSubCategoryPickList()
        Me.daWebContentSelect = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.DsCategoryPickList1 = New Belbenix.dsCategoryPickList()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.tvWebFiles = New System.Windows.Forms.TreeView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ddSubCategory = New System.Windows.Forms.ComboBox()
        Me.ddCategory = New System.Windows.Forms.ComboBox()
        Me.rdoSubCategoryDirectoryListing = New System.Windows.Forms.RadioButton()
        Me.rdoMembersOnlyCalendarStartPage = New System.Windows.Forms.RadioButton()
        Me.rdoInternalCalendarStartPage = New System.Windows.Forms.RadioButton()
        Me.rdoCommunityCalendarStartPage = New System.Windows.Forms.RadioButton()
        Me.rdoPortalLogin = New System.Windows.Forms.RadioButton()
        Me.rdoCategoryDirectoryListing = New System.Windows.Forms.RadioButton()
        Me.rdoEventsStartPage = New System.Windows.Forms.RadioButton()
        Me.rdoCouponList = New System.Windows.Forms.RadioButton()
        Me.rdoDirectorySearchPage = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.tvWebContent = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.txtWebFileInfo = New System.Windows.Forms.TextBox()
        Me.lblWebFileInfo = New System.Windows.Forms.Label()
        Me.tvWebFiles2 = New System.Windows.Forms.TreeView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.lblHTMLSource = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.RichTextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.wbPreview = New System.Windows.Forms.WebBrowser()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdUploadLoacalFile = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdFileLookUp = New System.Windows.Forms.Button()
        Me.txtDirectoryToUploadLoadlFileTo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLocalFileToUpload = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.mnuGetWebFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem69 = New System.Windows.Forms.MenuItem()
        Me.mnuNewTemplatePage = New System.Windows.Forms.MenuItem()
        Me.MenuItem70 = New System.Windows.Forms.MenuItem()
        Me.MenuItem72 = New System.Windows.Forms.MenuItem()
        Me.MenuItem71 = New System.Windows.Forms.MenuItem()
        Me.MenuItem73 = New System.Windows.Forms.MenuItem()
        Me.MenuItem62 = New System.Windows.Forms.MenuItem()
        Me.MenuItem61 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem75 = New System.Windows.Forms.MenuItem()
        Me.MenuItem68 = New System.Windows.Forms.MenuItem()
        Me.MenuItem76 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem98 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebContent = New System.Windows.Forms.MenuItem()
        Me.MenuItem60 = New System.Windows.Forms.MenuItem()
        Me.mnuInsertImage = New System.Windows.Forms.MenuItem()
        Me.MenuItem59 = New System.Windows.Forms.MenuItem()
        Me.MenuItem66 = New System.Windows.Forms.MenuItem()
        Me.MenuItem67 = New System.Windows.Forms.MenuItem()
        Me.MenuItem47 = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebInputTextBox = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebInputCheckBox = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebInputDropDownList = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebInputRadioButtonList = New System.Windows.Forms.MenuItem()
        Me.mnuInsertWebInputSubmitButton = New System.Windows.Forms.MenuItem()
        Me.MenuItem63 = New System.Windows.Forms.MenuItem()
        Me.MenuItem52 = New System.Windows.Forms.MenuItem()
        Me.MenuItem64 = New System.Windows.Forms.MenuItem()
        Me.MenuItem51 = New System.Windows.Forms.MenuItem()
        Me.MenuItem53 = New System.Windows.Forms.MenuItem()
        Me.MenuItem54 = New System.Windows.Forms.MenuItem()
        Me.MenuItem55 = New System.Windows.Forms.MenuItem()
        Me.MenuItem56 = New System.Windows.Forms.MenuItem()
        Me.MenuItem57 = New System.Windows.Forms.MenuItem()
        Me.MenuItem65 = New System.Windows.Forms.MenuItem()
        Me.MenuItem58 = New System.Windows.Forms.MenuItem()
        Me.MenuItem81 = New System.Windows.Forms.MenuItem()
        Me.MenuItem48 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.MenuItem50 = New System.Windows.Forms.MenuItem()
        Me.MenuItem83 = New System.Windows.Forms.MenuItem()
        Me.MenuItem91 = New System.Windows.Forms.MenuItem()
        Me.MenuItem93 = New System.Windows.Forms.MenuItem()
        Me.MenuItem82 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem84 = New System.Windows.Forms.MenuItem()
        Me.MenuItem85 = New System.Windows.Forms.MenuItem()
        Me.MenuItem86 = New System.Windows.Forms.MenuItem()
        Me.MenuItem88 = New System.Windows.Forms.MenuItem()
        Me.MenuItem87 = New System.Windows.Forms.MenuItem()
        Me.MenuItem92 = New System.Windows.Forms.MenuItem()
        Me.MenuItem94 = New System.Windows.Forms.MenuItem()
        Me.MenuItem95 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu5 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.lblParentMenuData = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkExternalLink = New System.Windows.Forms.CheckBox()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.dsCodes = New System.Data.DataSet()
        Me.daCodes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daWebContent.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.daWebContentSelect.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daCodes.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        ' the menu items' content records (AddContentRecordsOnWebMenuURLDataSetRecord fills them by these names)
        '
        Me.DataColumn5.ColumnName = "MenuID"
        Me.DataColumn5.DataType = GetType(Integer)
        Me.DataColumn6.ColumnName = "ContentID"
        Me.DataColumn6.DataType = GetType(Integer)
        Me.DataColumn7.ColumnName = "ContentType"
        Me.DataColumn8.ColumnName = "ContentFormat"
        Me.DataColumn10.ColumnName = "ContentTitle"
        Me.DataColumn11.ColumnName = "ChangedBy"
        Me.DataColumn12.ColumnName = "DateChanged"
        Me.DataColumn12.DataType = GetType(Date)
        Me.DataColumn13.ColumnName = "Approved"
        Me.DataColumn14.ColumnName = "ApprovedBy"
        Me.DataColumn15.ColumnName = "Status"
        Me.DataColumn16.ColumnName = "MenuText"
        Me.DataColumn1.ColumnName = "NavigateURL"
        Me.DataTable2.TableName = "WebMenu"
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn1})
        Me.dsWebMenu.DataSetName = "dsWebMenu"
        Me.dsWebMenu.Tables.Add(Me.DataTable2)
        '
        ' the watchers of the downloaded files in the temp folder (LoadWebFile turns FileSystemWatcher1 off before each
        ' download), wired as the watcher of an edited page in frmTemplateManager2.6.vb; the image list and the table panels
        '
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher1.Path = System.IO.Path.GetTempPath()
        Me.FileSystemWatcher1.EnableRaisingEvents = False
        Me.FileSystemWatcher1.SynchronizingObject = Me
        AddHandler Me.FileSystemWatcher1.Changed, AddressOf FileSystemWatcher1_Changed
        AddHandler Me.FileSystemWatcher1.Created, AddressOf FileSystemWatcher1_Changed
        AddHandler Me.FileSystemWatcher1.Deleted, AddressOf FileSystemWatcher1_Changed
        Me.FileSystemWatcher2 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher2.EnableRaisingEvents = False
        Me.FileSystemWatcher2.SynchronizingObject = Me
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.SplitContainer1.Name = "SplitContainer1"
        pnlLayout.Controls.Add(Me.SplitContainer1)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.tvWebMenu.Name = "tvWebMenu"
        pnlLayout.Controls.Add(Me.tvWebMenu)
        Me.GroupBox1.Name = "GroupBox1"
        pnlLayout.Controls.Add(Me.GroupBox1)
        Me.SplitContainer2.Name = "SplitContainer2"
        pnlLayout.Controls.Add(Me.SplitContainer2)
        Me.txtMenu.Name = "txtMenu"
        pnlLayout.Controls.Add(Me.txtMenu)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.TabControl2.Name = "TabControl2"
        pnlLayout.Controls.Add(Me.TabControl2)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.txtMetaKeywords.Name = "txtMetaKeywords"
        pnlLayout.Controls.Add(Me.txtMetaKeywords)
        Me.txtMetaDescription.Name = "txtMetaDescription"
        pnlLayout.Controls.Add(Me.txtMetaDescription)
        Me.txtPageTitle.Name = "txtPageTitle"
        pnlLayout.Controls.Add(Me.txtPageTitle)
        Me.txtPageName.Name = "txtPageName"
        pnlLayout.Controls.Add(Me.txtPageName)
        Me.txtBannerAdKeyword.Name = "txtBannerAdKeyword"
        pnlLayout.Controls.Add(Me.txtBannerAdKeyword)
        Me.chkOpenWebContent.Name = "chkOpenWebContent"
        pnlLayout.Controls.Add(Me.chkOpenWebContent)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.txtWebContentTitle.Name = "txtWebContentTitle"
        pnlLayout.Controls.Add(Me.txtWebContentTitle)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.ddWebContentType.Name = "ddWebContentType"
        pnlLayout.Controls.Add(Me.ddWebContentType)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.rdoNewContent.Name = "rdoNewContent"
        pnlLayout.Controls.Add(Me.rdoNewContent)
        Me.rdoExistingContent.Name = "rdoExistingContent"
        pnlLayout.Controls.Add(Me.rdoExistingContent)
        Me.ddWebContent.Name = "ddWebContent"
        ' the existing content to use for the page: GetWebContentRecordsThatARENOTImages fills DsWebContent1, the save reads SelectedValue
        Me.ddWebContent.DataSource = Me.DsWebContent1.Tables("WebContent")
        Me.ddWebContent.DisplayMember = "ContentTitle"
        Me.ddWebContent.ValueMember = "ContentID"
        ' the content rows whose edits UpdateAssociatedContentRecords ends (bsWebContent.EndEdit) and writes back
        Me.bsWebContent.DataSource = Me.DsWebContent1
        Me.bsWebContent.DataMember = "WebContent"
        pnlLayout.Controls.Add(Me.ddWebContent)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.ddCallToAction.Name = "ddCallToAction"
        pnlLayout.Controls.Add(Me.ddCallToAction)
        Me.Panel4.Name = "Panel4"
        pnlLayout.Controls.Add(Me.Panel4)
        Me.rdoChildPagesUnderChild.Name = "rdoChildPagesUnderChild"
        pnlLayout.Controls.Add(Me.rdoChildPagesUnderChild)
        Me.rdoChildLevel.Name = "rdoChildLevel"
        pnlLayout.Controls.Add(Me.rdoChildLevel)
        Me.rdoSameLevel.Name = "rdoSameLevel"
        pnlLayout.Controls.Add(Me.rdoSameLevel)
        Me.rdoParentLevel.Name = "rdoParentLevel"
        pnlLayout.Controls.Add(Me.rdoParentLevel)
        Me.rdoGlobalLevel.Name = "rdoGlobalLevel"
        pnlLayout.Controls.Add(Me.rdoGlobalLevel)
        Me.Label16.Name = "Label16"
        pnlLayout.Controls.Add(Me.Label16)
        Me.Panel5.Name = "Panel5"
        pnlLayout.Controls.Add(Me.Panel5)
        Me.rdoNewWindow.Name = "rdoNewWindow"
        pnlLayout.Controls.Add(Me.rdoNewWindow)
        Me.rdoExistingWindow.Name = "rdoExistingWindow"
        pnlLayout.Controls.Add(Me.rdoExistingWindow)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtWebContentHTML.Name = "txtWebContentHTML"
        pnlLayout.Controls.Add(Me.txtWebContentHTML)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.txtURL.Name = "txtURL"
        pnlLayout.Controls.Add(Me.txtURL)
        Me.Panel2.Name = "Panel2"
        pnlLayout.Controls.Add(Me.Panel2)
        Me.TabControl3.Name = "TabControl3"
        pnlLayout.Controls.Add(Me.TabControl3)
        Me.tvWebFiles.Name = "tvWebFiles"
        pnlLayout.Controls.Add(Me.tvWebFiles)
        Me.ddSubCategory.Name = "ddSubCategory"
        ' the directory category lists GetCategories and GetSubCategories fill (as frmURLDialogPicker binds its own)
        Me.ddSubCategory.DataSource = Me.DsSubCategoryPickList1.Tables("ListingSubCategory")
        Me.ddSubCategory.DisplayMember = "SubCategory"
        Me.ddSubCategory.ValueMember = "SubCategoryID"
        pnlLayout.Controls.Add(Me.ddSubCategory)
        Me.ddCategory.Name = "ddCategory"
        Me.ddCategory.DataSource = Me.DsCategoryPickList1.Tables("ListingCategory")
        Me.ddCategory.DisplayMember = "Category"
        Me.ddCategory.ValueMember = "CategoryID"
        pnlLayout.Controls.Add(Me.ddCategory)
        Me.rdoSubCategoryDirectoryListing.Name = "rdoSubCategoryDirectoryListing"
        pnlLayout.Controls.Add(Me.rdoSubCategoryDirectoryListing)
        Me.rdoMembersOnlyCalendarStartPage.Name = "rdoMembersOnlyCalendarStartPage"
        pnlLayout.Controls.Add(Me.rdoMembersOnlyCalendarStartPage)
        Me.rdoInternalCalendarStartPage.Name = "rdoInternalCalendarStartPage"
        pnlLayout.Controls.Add(Me.rdoInternalCalendarStartPage)
        Me.rdoCommunityCalendarStartPage.Name = "rdoCommunityCalendarStartPage"
        pnlLayout.Controls.Add(Me.rdoCommunityCalendarStartPage)
        Me.rdoPortalLogin.Name = "rdoPortalLogin"
        pnlLayout.Controls.Add(Me.rdoPortalLogin)
        Me.rdoCategoryDirectoryListing.Name = "rdoCategoryDirectoryListing"
        pnlLayout.Controls.Add(Me.rdoCategoryDirectoryListing)
        Me.rdoEventsStartPage.Name = "rdoEventsStartPage"
        pnlLayout.Controls.Add(Me.rdoEventsStartPage)
        Me.rdoCouponList.Name = "rdoCouponList"
        pnlLayout.Controls.Add(Me.rdoCouponList)
        Me.rdoDirectorySearchPage.Name = "rdoDirectorySearchPage"
        pnlLayout.Controls.Add(Me.rdoDirectorySearchPage)
        Me.tvWebContent.Name = "tvWebContent"
        pnlLayout.Controls.Add(Me.tvWebContent)
        Me.Panel1.Name = "Panel1"
        pnlLayout.Controls.Add(Me.Panel1)
        Me.PictureBox1.Name = "PictureBox1"
        pnlLayout.Controls.Add(Me.PictureBox1)
        Me.PictureBox2.Name = "PictureBox2"
        pnlLayout.Controls.Add(Me.PictureBox2)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.SplitContainer3.Name = "SplitContainer3"
        pnlLayout.Controls.Add(Me.SplitContainer3)
        Me.txtWebFileInfo.Name = "txtWebFileInfo"
        pnlLayout.Controls.Add(Me.txtWebFileInfo)
        Me.lblWebFileInfo.Name = "lblWebFileInfo"
        pnlLayout.Controls.Add(Me.lblWebFileInfo)
        Me.tvWebFiles2.Name = "tvWebFiles2"
        pnlLayout.Controls.Add(Me.tvWebFiles2)
        Me.GroupBox3.Name = "GroupBox3"
        pnlLayout.Controls.Add(Me.GroupBox3)
        Me.TabControl4.Name = "TabControl4"
        pnlLayout.Controls.Add(Me.TabControl4)
        Me.Label15.Name = "Label15"
        pnlLayout.Controls.Add(Me.Label15)
        Me.LinkLabel1.Name = "LinkLabel1"
        pnlLayout.Controls.Add(Me.LinkLabel1)
        Me.lnkHTMLEditor.Name = "lnkHTMLEditor"
        pnlLayout.Controls.Add(Me.lnkHTMLEditor)
        Me.lblHTMLSource.Name = "lblHTMLSource"
        pnlLayout.Controls.Add(Me.lblHTMLSource)
        Me.txtSource.Name = "txtSource"
        pnlLayout.Controls.Add(Me.txtSource)
        Me.Panel3.Name = "Panel3"
        pnlLayout.Controls.Add(Me.Panel3)
        Me.wbPreview.Name = "wbPreview"
        pnlLayout.Controls.Add(Me.wbPreview)
        Me.cmdRefresh.Name = "cmdRefresh"
        pnlLayout.Controls.Add(Me.cmdRefresh)
        Me.lblURL.Name = "lblURL"
        pnlLayout.Controls.Add(Me.lblURL)
        Me.TextBox1.Name = "TextBox1"
        pnlLayout.Controls.Add(Me.TextBox1)
        Me.picImage.Name = "picImage"
        pnlLayout.Controls.Add(Me.picImage)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.GroupBox4.Name = "GroupBox4"
        pnlLayout.Controls.Add(Me.GroupBox4)
        Me.cmdUploadLoacalFile.Name = "cmdUploadLoacalFile"
        pnlLayout.Controls.Add(Me.cmdUploadLoacalFile)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.cmdFileLookUp.Name = "cmdFileLookUp"
        pnlLayout.Controls.Add(Me.cmdFileLookUp)
        Me.txtDirectoryToUploadLoadlFileTo.Name = "txtDirectoryToUploadLoadlFileTo"
        pnlLayout.Controls.Add(Me.txtDirectoryToUploadLoadlFileTo)
        Me.Label21.Name = "Label21"
        pnlLayout.Controls.Add(Me.Label21)
        Me.txtLocalFileToUpload.Name = "txtLocalFileToUpload"
        pnlLayout.Controls.Add(Me.txtLocalFileToUpload)
        Me.lblParentMenuData.Name = "lblParentMenuData"
        pnlLayout.Controls.Add(Me.lblParentMenuData)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.chkExternalLink.Name = "chkExternalLink"
        pnlLayout.Controls.Add(Me.chkExternalLink)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabPage6.Name = "TabPage6"
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabPage5.Name = "TabPage5"
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabPage8.Name = "TabPage8"
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabPage9.Name = "TabPage9"
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabPage10.Name = "TabPage10"
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabPage11.Name = "TabPage11"
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabPage12.Name = "TabPage12"
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabPage13.Name = "TabPage13"
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.dgCodes.Name = "dgCodes"
        pnlLayout.Controls.Add(Me.dgCodes)
        pnlLayout.Controls.Add(Me.TableLayoutPanel1)
        pnlLayout.Controls.Add(Me.TableLayoutPanel2)
        pnlLayout.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(pnlLayout)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.lblFTPRoot, Me.ToolStripStatusLabel2, Me.lblCurrentDirectory, Me.ToolStripStatusLabel1, Me.lblCurrentFile})
        Me.Controls.Add(Me.StatusStrip1)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmTemplateManager2"
    End Sub

End Class
