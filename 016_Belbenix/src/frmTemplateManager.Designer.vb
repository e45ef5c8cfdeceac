Partial Class frmTemplateManager
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Root")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTemplateManager))
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tpWebFiles = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.tvWebFiles = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtWebFileInfo = New System.Windows.Forms.TextBox()
        Me.lblWebFileInfo = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkHTMLEditor = New System.Windows.Forms.LinkLabel()
        Me.lblHTMLSource = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.RichTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.wbPreview = New System.Windows.Forms.WebBrowser()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdUploadLoacalFile = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdFileLookUp = New System.Windows.Forms.Button()
        Me.txtDirectoryToUploadLoadlFileTo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLocalFileToUpload = New System.Windows.Forms.TextBox()
        Me.tpTreeView = New System.Windows.Forms.TabPage()
        Me.tvWebMenu = New System.Windows.Forms.TreeView()
        Me.tpGridView = New System.Windows.Forms.TabPage()
        Me.dgWebMenu = New Xceed.Grid.GridControl()
        Me.colMenuID = New Xceed.Grid.DataBoundColumn()
        Me.colMenuText = New Xceed.Grid.DataBoundColumn()
        Me.colContentTitle = New Xceed.Grid.DataBoundColumn()
        Me.colNavigateURL = New Xceed.Grid.DataBoundColumn()
        Me.colContentType = New Xceed.Grid.DataBoundColumn()
        Me.colContentFormat = New Xceed.Grid.DataBoundColumn()
        Me.colStatus = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colApproved = New Xceed.Grid.DataBoundColumn()
        Me.colContentID = New Xceed.Grid.DataBoundColumn()
        Me.colApprovedBy = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1MenuID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1MenuText = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentTitle = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NavigateURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentFormat = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Status = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Approved = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ContentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApprovedBy = New Xceed.Grid.DataCell()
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
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1MenuID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1MenuText = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentTitle = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NavigateURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentFormat = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Status = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Approved = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ContentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApprovedBy = New Xceed.Grid.ColumnManagerCell()
        Me.imageListEdit = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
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
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem75 = New System.Windows.Forms.MenuItem()
        Me.MenuItem68 = New System.Windows.Forms.MenuItem()
        Me.MenuItem76 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem98 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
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
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem84 = New System.Windows.Forms.MenuItem()
        Me.MenuItem85 = New System.Windows.Forms.MenuItem()
        Me.MenuItem86 = New System.Windows.Forms.MenuItem()
        Me.MenuItem88 = New System.Windows.Forms.MenuItem()
        Me.MenuItem87 = New System.Windows.Forms.MenuItem()
        Me.MenuItem92 = New System.Windows.Forms.MenuItem()
        Me.MenuItem94 = New System.Windows.Forms.MenuItem()
        Me.MenuItem95 = New System.Windows.Forms.MenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFTPRoot = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentDirectory = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.fontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ContextMenu4 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem78 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem74 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem96 = New System.Windows.Forms.MenuItem()
        Me.MenuItem77 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem89 = New System.Windows.Forms.MenuItem()
        Me.MenuItem90 = New System.Windows.Forms.MenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContextMenu5 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu6 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem80 = New System.Windows.Forms.MenuItem()
        Me.MenuItem79 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.ContextMenu7 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem97 = New System.Windows.Forms.MenuItem()
        Me.MenuItem99 = New System.Windows.Forms.MenuItem()
        Me.MenuItem100 = New System.Windows.Forms.MenuItem()
        Me.MenuItem101 = New System.Windows.Forms.MenuItem()
        Me.MenuItem102 = New System.Windows.Forms.MenuItem()
        Me.MenuItem103 = New System.Windows.Forms.MenuItem()
        Me.MenuItem104 = New System.Windows.Forms.MenuItem()
        Me.MenuItem105 = New System.Windows.Forms.MenuItem()
        Me.MenuItem106 = New System.Windows.Forms.MenuItem()
        Me.MenuItem107 = New System.Windows.Forms.MenuItem()
        Me.MenuItem108 = New System.Windows.Forms.MenuItem()
        Me.MenuItem109 = New System.Windows.Forms.MenuItem()
        Me.MenuItem110 = New System.Windows.Forms.MenuItem()
        Me.MenuItem111 = New System.Windows.Forms.MenuItem()
        Me.MenuItem112 = New System.Windows.Forms.MenuItem()
        Me.MenuItem113 = New System.Windows.Forms.MenuItem()
        Me.MenuItem114 = New System.Windows.Forms.MenuItem()
        Me.MenuItem115 = New System.Windows.Forms.MenuItem()
        Me.MenuItem116 = New System.Windows.Forms.MenuItem()
        Me.MenuItem117 = New System.Windows.Forms.MenuItem()
        Me.MenuItem118 = New System.Windows.Forms.MenuItem()
        Me.MenuItem119 = New System.Windows.Forms.MenuItem()
        Me.MenuItem120 = New System.Windows.Forms.MenuItem()
        Me.MenuItem121 = New System.Windows.Forms.MenuItem()
        Me.MenuItem122 = New System.Windows.Forms.MenuItem()
        Me.MenuItem123 = New System.Windows.Forms.MenuItem()
        Me.MenuItem124 = New System.Windows.Forms.MenuItem()
        Me.MenuItem126 = New System.Windows.Forms.MenuItem()
        Me.MenuItem125 = New System.Windows.Forms.MenuItem()
        Me.MenuItem127 = New System.Windows.Forms.MenuItem()
        Me.MenuItem128 = New System.Windows.Forms.MenuItem()
        Me.MenuItem129 = New System.Windows.Forms.MenuItem()
        Me.MenuItem130 = New System.Windows.Forms.MenuItem()
        Me.MenuItem131 = New System.Windows.Forms.MenuItem()
        Me.MenuItem132 = New System.Windows.Forms.MenuItem()
        Me.MenuItem133 = New System.Windows.Forms.MenuItem()
        Me.MenuItem134 = New System.Windows.Forms.MenuItem()
        Me.MenuItem135 = New System.Windows.Forms.MenuItem()
        Me.MenuItem136 = New System.Windows.Forms.MenuItem()
        Me.MenuItem137 = New System.Windows.Forms.MenuItem()
        Me.MenuItem138 = New System.Windows.Forms.MenuItem()
        Me.MenuItem139 = New System.Windows.Forms.MenuItem()
        Me.MenuItem140 = New System.Windows.Forms.MenuItem()
        Me.MenuItem141 = New System.Windows.Forms.MenuItem()
        Me.MenuItem142 = New System.Windows.Forms.MenuItem()
        Me.MenuItem143 = New System.Windows.Forms.MenuItem()
        Me.MenuItem144 = New System.Windows.Forms.MenuItem()
        Me.MenuItem145 = New System.Windows.Forms.MenuItem()
        Me.MenuItem146 = New System.Windows.Forms.MenuItem()
        Me.MenuItem147 = New System.Windows.Forms.MenuItem()
        Me.TabControl2.SuspendLayout()
        Me.tpWebFiles.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpTreeView.SuspendLayout()
        Me.tpGridView.SuspendLayout()
        CType(Me.dgWebMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.tpWebFiles)
        Me.TabControl2.Controls.Add(Me.tpTreeView)
        Me.TabControl2.Controls.Add(Me.tpGridView)
        Me.TabControl2.Location = New System.Drawing.Point(0, 22)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(805, 465)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl2.TabIndex = 3
        '
        'tpWebFiles
        '
        Me.tpWebFiles.Controls.Add(Me.SplitContainer3)
        Me.tpWebFiles.Location = New System.Drawing.Point(4, 23)
        Me.tpWebFiles.Name = "tpWebFiles"
        Me.tpWebFiles.Padding = New System.Windows.Forms.Padding(3)
        Me.tpWebFiles.Size = New System.Drawing.Size(797, 438)
        Me.tpWebFiles.TabIndex = 1
        Me.tpWebFiles.Text = "Web Files"
        Me.tpWebFiles.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer3.Size = New System.Drawing.Size(791, 432)
        Me.SplitContainer3.SplitterDistance = 263
        Me.SplitContainer3.TabIndex = 1
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tvWebFiles)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtWebFileInfo)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblWebFileInfo)
        Me.SplitContainer2.Size = New System.Drawing.Size(263, 432)
        Me.SplitContainer2.SplitterDistance = 363
        Me.SplitContainer2.TabIndex = 0
        '
        'tvWebFiles
        '
        Me.tvWebFiles.BackColor = System.Drawing.SystemColors.Window
        Me.tvWebFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvWebFiles.ImageIndex = 0
        Me.tvWebFiles.ImageList = Me.ImageList1
        Me.tvWebFiles.Location = New System.Drawing.Point(0, 0)
        Me.tvWebFiles.Name = "tvWebFiles"
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "Root"
        Me.tvWebFiles.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.tvWebFiles.PathSeparator = "/"
        Me.tvWebFiles.SelectedImageIndex = 0
        Me.tvWebFiles.Size = New System.Drawing.Size(259, 359)
        Me.tvWebFiles.TabIndex = 0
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
        Me.ImageList1.Images.SetKeyName(6, "Close.bmp")
        Me.ImageList1.Images.SetKeyName(7, "Explorer.bmp")
        Me.ImageList1.Images.SetKeyName(8, "File.bmp")
        Me.ImageList1.Images.SetKeyName(9, "FloppyDrive.bmp")
        Me.ImageList1.Images.SetKeyName(10, "Image.png")
        '
        'txtWebFileInfo
        '
        Me.txtWebFileInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebFileInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtWebFileInfo.Location = New System.Drawing.Point(2, 20)
        Me.txtWebFileInfo.Multiline = True
        Me.txtWebFileInfo.Name = "txtWebFileInfo"
        Me.txtWebFileInfo.ReadOnly = True
        Me.txtWebFileInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWebFileInfo.Size = New System.Drawing.Size(254, 39)
        Me.txtWebFileInfo.TabIndex = 1
        '
        'lblWebFileInfo
        '
        Me.lblWebFileInfo.AutoSize = True
        Me.lblWebFileInfo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebFileInfo.Location = New System.Drawing.Point(3, 4)
        Me.lblWebFileInfo.Name = "lblWebFileInfo"
        Me.lblWebFileInfo.Size = New System.Drawing.Size(143, 14)
        Me.lblWebFileInfo.TabIndex = 0
        Me.lblWebFileInfo.Text = "Web File Information:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 428)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.lnkHTMLEditor)
        Me.TabPage1.Controls.Add(Me.lblHTMLSource)
        Me.TabPage1.Controls.Add(Me.txtSource)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(512, 401)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "HTML Source"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(140, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Edit With:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(215, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(137, 14)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "External HTML Editor"
        '
        'lnkHTMLEditor
        '
        Me.lnkHTMLEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHTMLEditor.AutoSize = True
        Me.lnkHTMLEditor.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkHTMLEditor.Location = New System.Drawing.Point(367, 3)
        Me.lnkHTMLEditor.Name = "lnkHTMLEditor"
        Me.lnkHTMLEditor.Size = New System.Drawing.Size(135, 14)
        Me.lnkHTMLEditor.TabIndex = 1
        Me.lnkHTMLEditor.TabStop = True
        Me.lnkHTMLEditor.Text = "Internal HTML Editor"
        Me.lnkHTMLEditor.Visible = False
        '
        'lblHTMLSource
        '
        Me.lblHTMLSource.AutoSize = True
        Me.lblHTMLSource.Location = New System.Drawing.Point(1, 3)
        Me.lblHTMLSource.Name = "lblHTMLSource"
        Me.lblHTMLSource.Size = New System.Drawing.Size(80, 14)
        Me.lblHTMLSource.TabIndex = 2
        Me.lblHTMLSource.Text = "HTML/TEXT:"
        '
        'txtSource
        '
        Me.txtSource.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSource.BackColor = System.Drawing.SystemColors.Window
        Me.txtSource.Location = New System.Drawing.Point(1, 20)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(510, 385)
        Me.txtSource.TabIndex = 0
        Me.txtSource.Text = ""
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.cmdRefresh)
        Me.TabPage2.Controls.Add(Me.lblURL)
        Me.TabPage2.Controls.Add(Me.txtURL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(512, 402)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Live Preview"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.wbPreview)
        Me.Panel1.Location = New System.Drawing.Point(11, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(487, 360)
        Me.Panel1.TabIndex = 5
        '
        'wbPreview
        '
        Me.wbPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbPreview.Location = New System.Drawing.Point(0, 0)
        Me.wbPreview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbPreview.Name = "wbPreview"
        Me.wbPreview.Size = New System.Drawing.Size(485, 358)
        Me.wbPreview.TabIndex = 0
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(428, 4)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(70, 23)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(8, 8)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(36, 14)
        Me.lblURL.TabIndex = 3
        Me.lblURL.Text = "URL:"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.BackColor = System.Drawing.SystemColors.Window
        Me.txtURL.Location = New System.Drawing.Point(50, 5)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.ReadOnly = True
        Me.txtURL.Size = New System.Drawing.Size(372, 22)
        Me.txtURL.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.picImage)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(512, 402)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Image Preview"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'picImage
        '
        Me.picImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picImage.BackColor = System.Drawing.Color.Transparent
        Me.picImage.Location = New System.Drawing.Point(6, 20)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(503, 378)
        Me.picImage.TabIndex = 3
        Me.picImage.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "IMAGE:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(512, 402)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Upload File"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdUploadLoacalFile)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmdFileLookUp)
        Me.GroupBox1.Controls.Add(Me.txtDirectoryToUploadLoadlFileTo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtLocalFileToUpload)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(506, 144)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Local File Upload:"
        '
        'cmdUploadLoacalFile
        '
        Me.cmdUploadLoacalFile.Location = New System.Drawing.Point(6, 107)
        Me.cmdUploadLoacalFile.Name = "cmdUploadLoacalFile"
        Me.cmdUploadLoacalFile.Size = New System.Drawing.Size(75, 23)
        Me.cmdUploadLoacalFile.TabIndex = 8
        Me.cmdUploadLoacalFile.Text = "Upload"
        Me.cmdUploadLoacalFile.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(179, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Directory To Upload File To:"
        '
        'cmdFileLookUp
        '
        Me.cmdFileLookUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFileLookUp.Location = New System.Drawing.Point(472, 79)
        Me.cmdFileLookUp.Name = "cmdFileLookUp"
        Me.cmdFileLookUp.Size = New System.Drawing.Size(28, 23)
        Me.cmdFileLookUp.TabIndex = 7
        Me.cmdFileLookUp.Text = "..."
        Me.cmdFileLookUp.UseVisualStyleBackColor = True
        '
        'txtDirectoryToUploadLoadlFileTo
        '
        Me.txtDirectoryToUploadLoadlFileTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectoryToUploadLoadlFileTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDirectoryToUploadLoadlFileTo.Location = New System.Drawing.Point(6, 37)
        Me.txtDirectoryToUploadLoadlFileTo.Name = "txtDirectoryToUploadLoadlFileTo"
        Me.txtDirectoryToUploadLoadlFileTo.ReadOnly = True
        Me.txtDirectoryToUploadLoadlFileTo.Size = New System.Drawing.Size(494, 22)
        Me.txtDirectoryToUploadLoadlFileTo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Local File To Upload:"
        '
        'txtLocalFileToUpload
        '
        Me.txtLocalFileToUpload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocalFileToUpload.Location = New System.Drawing.Point(6, 79)
        Me.txtLocalFileToUpload.Name = "txtLocalFileToUpload"
        Me.txtLocalFileToUpload.Size = New System.Drawing.Size(460, 22)
        Me.txtLocalFileToUpload.TabIndex = 5
        '
        'tpTreeView
        '
        Me.tpTreeView.Controls.Add(Me.tvWebMenu)
        Me.tpTreeView.Location = New System.Drawing.Point(4, 23)
        Me.tpTreeView.Name = "tpTreeView"
        Me.tpTreeView.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTreeView.Size = New System.Drawing.Size(797, 438)
        Me.tpTreeView.TabIndex = 0
        Me.tpTreeView.Text = "Web Menu Tree View"
        Me.tpTreeView.UseVisualStyleBackColor = True
        '
        'tvWebMenu
        '
        Me.tvWebMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvWebMenu.ImageIndex = 2
        Me.tvWebMenu.ImageList = Me.ImageList1
        Me.tvWebMenu.Location = New System.Drawing.Point(3, 3)
        Me.tvWebMenu.Name = "tvWebMenu"
        Me.tvWebMenu.SelectedImageIndex = 2
        Me.tvWebMenu.Size = New System.Drawing.Size(791, 432)
        Me.tvWebMenu.TabIndex = 1
        '
        'tpGridView
        '
        Me.tpGridView.Controls.Add(Me.dgWebMenu)
        Me.tpGridView.Location = New System.Drawing.Point(4, 23)
        Me.tpGridView.Name = "tpGridView"
        Me.tpGridView.Size = New System.Drawing.Size(797, 438)
        Me.tpGridView.TabIndex = 2
        Me.tpGridView.Text = "Web Menu Grid View"
        Me.tpGridView.UseVisualStyleBackColor = True
        '
        'dgWebMenu
        '
        '
        '
        '
        Me.dgWebMenu.Columns.Add(Me.colMenuID)
        Me.dgWebMenu.Columns.Add(Me.colMenuText)
        Me.dgWebMenu.Columns.Add(Me.colContentTitle)
        Me.dgWebMenu.Columns.Add(Me.colNavigateURL)
        Me.dgWebMenu.Columns.Add(Me.colContentType)
        Me.dgWebMenu.Columns.Add(Me.colContentFormat)
        Me.dgWebMenu.Columns.Add(Me.colStatus)
        Me.dgWebMenu.Columns.Add(Me.colChangedBy)
        Me.dgWebMenu.Columns.Add(Me.colDateChanged)
        Me.dgWebMenu.Columns.Add(Me.colApproved)
        Me.dgWebMenu.Columns.Add(Me.colContentID)
        Me.dgWebMenu.Columns.Add(Me.colApprovedBy)
        Me.dgWebMenu.DataMember = "Table1"
        Me.dgWebMenu.DataRowTemplate = Me.dataRowTemplate1
        Me.dgWebMenu.DataSource = Me.dsWebMenu
        Me.dgWebMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgWebMenu.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgWebMenu.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgWebMenu.Location = New System.Drawing.Point(0, 0)
        Me.dgWebMenu.Name = "dgWebMenu"
        Me.dgWebMenu.ReadOnly = True
        Me.dgWebMenu.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgWebMenu.Size = New System.Drawing.Size(797, 438)
        Me.dgWebMenu.TabIndex = 0
        '
        'colMenuID
        '
        Me.colMenuID.Title = "Menu ID"
        Me.colMenuID.VisibleIndex = 10
        Me.colMenuID.Width = 101
        Me.colMenuID.Initialize("MenuID")
        '
        'colMenuText
        '
        Me.colMenuText.Title = "Menu Text"
        Me.colMenuText.VisibleIndex = 0
        Me.colMenuText.Width = 211
        Me.colMenuText.Initialize("MenuText")
        '
        'colContentTitle
        '
        Me.colContentTitle.Title = "Content Title"
        Me.colContentTitle.VisibleIndex = 1
        Me.colContentTitle.Width = 304
        Me.colContentTitle.Initialize("ContentTitle")
        '
        'colNavigateURL
        '
        Me.colNavigateURL.Title = "Navigate URL"
        Me.colNavigateURL.VisibleIndex = 2
        Me.colNavigateURL.Width = 299
        Me.colNavigateURL.Initialize("NavigateURL")
        '
        'colContentType
        '
        Me.colContentType.Title = "Content Type"
        Me.colContentType.VisibleIndex = 3
        Me.colContentType.Width = 261
        Me.colContentType.Initialize("ContentType")
        '
        'colContentFormat
        '
        Me.colContentFormat.Title = "Content Format"
        Me.colContentFormat.VisibleIndex = 4
        Me.colContentFormat.Width = 211
        Me.colContentFormat.Initialize("ContentFormat")
        '
        'colStatus
        '
        Me.colStatus.Title = "Status"
        Me.colStatus.VisibleIndex = 5
        Me.colStatus.Width = 191
        Me.colStatus.Initialize("Status")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 6
        Me.colChangedBy.Width = 130
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 7
        Me.colDateChanged.Width = 136
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colApproved
        '
        Me.colApproved.Title = "Approved"
        Me.colApproved.VisibleIndex = 8
        Me.colApproved.Initialize("Approved")
        '
        'colContentID
        '
        Me.colContentID.Title = "ContentID"
        Me.colContentID.VisibleIndex = 11
        Me.colContentID.Initialize("ContentID")
        '
        'colApprovedBy
        '
        Me.colApprovedBy.Title = "Approved By"
        Me.colApprovedBy.VisibleIndex = 9
        Me.colApprovedBy.Width = 119
        Me.colApprovedBy.Initialize("ApprovedBy")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MenuID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1MenuText)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentTitle)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NavigateURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentFormat)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Status)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Approved)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ContentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApprovedBy)
        '
        'celldataRowTemplate1MenuID
        '
        Me.celldataRowTemplate1MenuID.Initialize("MenuID")
        '
        'celldataRowTemplate1MenuText
        '
        Me.celldataRowTemplate1MenuText.Initialize("MenuText")
        '
        'celldataRowTemplate1ContentTitle
        '
        Me.celldataRowTemplate1ContentTitle.Initialize("ContentTitle")
        '
        'celldataRowTemplate1NavigateURL
        '
        Me.celldataRowTemplate1NavigateURL.Initialize("NavigateURL")
        '
        'celldataRowTemplate1ContentType
        '
        Me.celldataRowTemplate1ContentType.Initialize("ContentType")
        '
        'celldataRowTemplate1ContentFormat
        '
        Me.celldataRowTemplate1ContentFormat.Initialize("ContentFormat")
        '
        'celldataRowTemplate1Status
        '
        Me.celldataRowTemplate1Status.Initialize("Status")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1Approved
        '
        Me.celldataRowTemplate1Approved.Initialize("Approved")
        '
        'celldataRowTemplate1ContentID
        '
        Me.celldataRowTemplate1ContentID.Initialize("ContentID")
        '
        'celldataRowTemplate1ApprovedBy
        '
        Me.celldataRowTemplate1ApprovedBy.Initialize("ApprovedBy")
        '
        'dsWebMenu
        '
        Me.dsWebMenu.DataSetName = "NewDataSet"
        Me.dsWebMenu.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn1})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "MenuID"
        Me.DataColumn5.DataType = GetType(Integer)
        Me.DataColumn5.DefaultValue = 0
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "MenuText"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "ContentTitle"
        Me.DataColumn7.DefaultValue = ""
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "NavigateURL"
        Me.DataColumn8.DefaultValue = ""
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ContentType"
        Me.DataColumn10.DefaultValue = ""
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ContentFormat"
        Me.DataColumn11.DefaultValue = ""
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "Status"
        Me.DataColumn12.DefaultValue = "Co"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "ChangedBy"
        Me.DataColumn13.DefaultValue = "0"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "DateChanged"
        Me.DataColumn14.DataType = GetType(Date)
        Me.DataColumn14.DefaultValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Approved"
        Me.DataColumn15.DataType = GetType(Boolean)
        Me.DataColumn15.DefaultValue = False
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "ApprovedBy"
        Me.DataColumn16.DefaultValue = ""
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ContentID"
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn1.DefaultValue = 0
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MenuID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1MenuText)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentTitle)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NavigateURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentFormat)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Status)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Approved)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ContentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApprovedBy)
        '
        'cellColumnManagerRow1MenuID
        '
        Me.cellColumnManagerRow1MenuID.Initialize("MenuID")
        '
        'cellColumnManagerRow1MenuText
        '
        Me.cellColumnManagerRow1MenuText.Initialize("MenuText")
        '
        'cellColumnManagerRow1ContentTitle
        '
        Me.cellColumnManagerRow1ContentTitle.Initialize("ContentTitle")
        '
        'cellColumnManagerRow1NavigateURL
        '
        Me.cellColumnManagerRow1NavigateURL.Initialize("NavigateURL")
        '
        'cellColumnManagerRow1ContentType
        '
        Me.cellColumnManagerRow1ContentType.Initialize("ContentType")
        '
        'cellColumnManagerRow1ContentFormat
        '
        Me.cellColumnManagerRow1ContentFormat.Initialize("ContentFormat")
        '
        'cellColumnManagerRow1Status
        '
        Me.cellColumnManagerRow1Status.Initialize("Status")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1Approved
        '
        Me.cellColumnManagerRow1Approved.Initialize("Approved")
        '
        'cellColumnManagerRow1ContentID
        '
        Me.cellColumnManagerRow1ContentID.Initialize("ContentID")
        '
        'cellColumnManagerRow1ApprovedBy
        '
        Me.cellColumnManagerRow1ApprovedBy.Initialize("ApprovedBy")
        '
        'imageListEdit
        '
        Me.imageListEdit.ImageStream = CType(resources.GetObject("imageListEdit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListEdit.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListEdit.Images.SetKeyName(0, "")
        Me.imageListEdit.Images.SetKeyName(1, "")
        Me.imageListEdit.Images.SetKeyName(2, "")
        Me.imageListEdit.Images.SetKeyName(3, "")
        Me.imageListEdit.Images.SetKeyName(4, "")
        Me.imageListEdit.Images.SetKeyName(5, "")
        Me.imageListEdit.Images.SetKeyName(6, "")
        Me.imageListEdit.Images.SetKeyName(7, "")
        Me.imageListEdit.Images.SetKeyName(8, "")
        Me.imageListEdit.Images.SetKeyName(9, "")
        Me.imageListEdit.Images.SetKeyName(10, "")
        Me.imageListEdit.Images.SetKeyName(11, "")
        Me.imageListEdit.Images.SetKeyName(12, "")
        Me.imageListEdit.Images.SetKeyName(13, "")
        Me.imageListEdit.Images.SetKeyName(14, "")
        Me.imageListEdit.Images.SetKeyName(15, "")
        Me.imageListEdit.Images.SetKeyName(16, "")
        Me.imageListEdit.Images.SetKeyName(17, "")
        Me.imageListEdit.Images.SetKeyName(18, "")
        Me.imageListEdit.Images.SetKeyName(19, "")
        Me.imageListEdit.Images.SetKeyName(20, "")
        Me.imageListEdit.Images.SetKeyName(21, "")
        Me.imageListEdit.Images.SetKeyName(22, "")
        Me.imageListEdit.Images.SetKeyName(23, "")
        Me.imageListEdit.Images.SetKeyName(24, "")
        Me.imageListEdit.Images.SetKeyName(25, "")
        Me.imageListEdit.Images.SetKeyName(26, "")
        Me.imageListEdit.Images.SetKeyName(27, "")
        Me.imageListEdit.Images.SetKeyName(28, "")
        Me.imageListEdit.Images.SetKeyName(29, "font.bmp")
        Me.imageListEdit.Images.SetKeyName(30, "fore.bmp")
        Me.imageListEdit.Images.SetKeyName(31, "back.bmp")
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19})
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 0
        Me.MenuItem12.Text = "Save Web File Changes On Server"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 2
        Me.MenuItem14.Text = "Open Source In External Editor"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 3
        Me.MenuItem15.Text = "-"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 4
        Me.MenuItem16.Text = "Cut"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 5
        Me.MenuItem17.Text = "Copy"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 6
        Me.MenuItem18.Text = "Paste"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 7
        Me.MenuItem19.Text = "Select All"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuGetWebFile, Me.MenuItem69, Me.mnuNewTemplatePage, Me.MenuItem70, Me.MenuItem72, Me.MenuItem71, Me.MenuItem73, Me.MenuItem62, Me.MenuItem61, Me.MenuItem20, Me.MenuItem11})
        '
        'mnuGetWebFile
        '
        Me.mnuGetWebFile.Index = 0
        Me.mnuGetWebFile.Text = "Get Web File"
        '
        'MenuItem69
        '
        Me.MenuItem69.Index = 1
        Me.MenuItem69.Text = "-"
        '
        'mnuNewTemplatePage
        '
        Me.mnuNewTemplatePage.Index = 2
        Me.mnuNewTemplatePage.Text = "New Template Page"
        '
        'MenuItem70
        '
        Me.MenuItem70.Index = 3
        Me.MenuItem70.Text = "New Web Folder"
        '
        'MenuItem72
        '
        Me.MenuItem72.Index = 4
        Me.MenuItem72.Text = "-"
        '
        'MenuItem71
        '
        Me.MenuItem71.Index = 5
        Me.MenuItem71.Text = "Delete Web File"
        '
        'MenuItem73
        '
        Me.MenuItem73.Index = 6
        Me.MenuItem73.Text = "Delete Web Folder"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 7
        Me.MenuItem62.Text = "-"
        '
        'MenuItem61
        '
        Me.MenuItem61.Index = 8
        Me.MenuItem61.Text = "View in Browser"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 9
        Me.MenuItem20.Text = "-"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 10
        Me.MenuItem11.Text = "Refresh Folder Contents"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem75, Me.MenuItem68, Me.MenuItem76, Me.MenuItem4, Me.MenuItem98, Me.MenuItem21, Me.mnuInsertWebContent, Me.mnuInsertImage, Me.MenuItem59, Me.MenuItem66, Me.MenuItem67, Me.MenuItem47, Me.MenuItem63, Me.MenuItem52, Me.MenuItem64, Me.MenuItem51, Me.MenuItem65, Me.MenuItem58, Me.MenuItem81, Me.MenuItem48, Me.MenuItem83, Me.MenuItem91, Me.MenuItem93, Me.MenuItem82, Me.MenuItem3, Me.MenuItem10, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem84, Me.MenuItem85, Me.MenuItem86, Me.MenuItem88, Me.MenuItem87, Me.MenuItem92, Me.MenuItem94, Me.MenuItem95})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Save Web File Changes On Server"
        '
        'MenuItem75
        '
        Me.MenuItem75.Index = 1
        Me.MenuItem75.Text = "-"
        '
        'MenuItem68
        '
        Me.MenuItem68.Index = 2
        Me.MenuItem68.Text = "View in Browser"
        '
        'MenuItem76
        '
        Me.MenuItem76.Index = 3
        Me.MenuItem76.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "External HTML Editor"
        '
        'MenuItem98
        '
        Me.MenuItem98.Index = 5
        Me.MenuItem98.Text = "Internal HTML Editor"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 6
        Me.MenuItem21.Text = "-"
        '
        'mnuInsertWebContent
        '
        Me.mnuInsertWebContent.Index = 7
        Me.mnuInsertWebContent.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem60})
        Me.mnuInsertWebContent.Text = "Insert Web Content Control"
        '
        'MenuItem60
        '
        Me.MenuItem60.Index = 0
        Me.MenuItem60.Text = "-"
        '
        'mnuInsertImage
        '
        Me.mnuInsertImage.Index = 8
        Me.mnuInsertImage.Text = "Insert Web Content Image"
        '
        'MenuItem59
        '
        Me.MenuItem59.Index = 9
        Me.MenuItem59.Text = "Insert Web Content Lister Control"
        '
        'MenuItem66
        '
        Me.MenuItem66.Index = 10
        Me.MenuItem66.Text = "Insert Web Content Rotator Control"
        '
        'MenuItem67
        '
        Me.MenuItem67.Index = 11
        Me.MenuItem67.Text = "-"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 12
        Me.MenuItem47.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsertWebInputTextBox, Me.mnuInsertWebInputCheckBox, Me.mnuInsertWebInputDropDownList, Me.mnuInsertWebInputRadioButtonList, Me.mnuInsertWebInputSubmitButton})
        Me.MenuItem47.Text = "Insert Web Input Control"
        '
        'mnuInsertWebInputTextBox
        '
        Me.mnuInsertWebInputTextBox.Index = 0
        Me.mnuInsertWebInputTextBox.Text = "Insert Web Input Text Box"
        '
        'mnuInsertWebInputCheckBox
        '
        Me.mnuInsertWebInputCheckBox.Index = 1
        Me.mnuInsertWebInputCheckBox.Text = "Insert Web Input Check Box"
        '
        'mnuInsertWebInputDropDownList
        '
        Me.mnuInsertWebInputDropDownList.Index = 2
        Me.mnuInsertWebInputDropDownList.Text = "Insert Web Input Drop Down List"
        '
        'mnuInsertWebInputRadioButtonList
        '
        Me.mnuInsertWebInputRadioButtonList.Index = 3
        Me.mnuInsertWebInputRadioButtonList.Text = "Insert Web Input Radio Button List"
        '
        'mnuInsertWebInputSubmitButton
        '
        Me.mnuInsertWebInputSubmitButton.Index = 4
        Me.mnuInsertWebInputSubmitButton.Text = "Insert Web Input Submit Button"
        '
        'MenuItem63
        '
        Me.MenuItem63.Index = 13
        Me.MenuItem63.Text = "-"
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 14
        Me.MenuItem52.Text = "Insert Web Menu Control"
        '
        'MenuItem64
        '
        Me.MenuItem64.Index = 15
        Me.MenuItem64.Text = "-"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 16
        Me.MenuItem51.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem53, Me.MenuItem54, Me.MenuItem55, Me.MenuItem56, Me.MenuItem57})
        Me.MenuItem51.Text = "Insert Web Calendar Control"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 0
        Me.MenuItem53.Text = "Events Calendar"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 1
        Me.MenuItem54.Text = "Community Calendar"
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 2
        Me.MenuItem55.Text = "Organizational Calendar"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 3
        Me.MenuItem56.Text = "Members Only Calendar"
        '
        'MenuItem57
        '
        Me.MenuItem57.Index = 4
        Me.MenuItem57.Text = "Internal Calendar"
        '
        'MenuItem65
        '
        Me.MenuItem65.Index = 17
        Me.MenuItem65.Text = "-"
        '
        'MenuItem58
        '
        Me.MenuItem58.Index = 18
        Me.MenuItem58.Text = "Insert Web Banner Control"
        '
        'MenuItem81
        '
        Me.MenuItem81.Index = 19
        Me.MenuItem81.Text = "-"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 20
        Me.MenuItem48.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem49, Me.MenuItem50})
        Me.MenuItem48.Text = "Insert HTML"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 0
        Me.MenuItem49.Text = "Insert Line Break"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 1
        Me.MenuItem50.Text = "Insert Double Line Break"
        '
        'MenuItem83
        '
        Me.MenuItem83.Index = 21
        Me.MenuItem83.Text = "-"
        '
        'MenuItem91
        '
        Me.MenuItem91.Index = 22
        Me.MenuItem91.Text = "Insert Web Control"
        '
        'MenuItem93
        '
        Me.MenuItem93.Index = 23
        Me.MenuItem93.Text = "Edit Web Controls"
        '
        'MenuItem82
        '
        Me.MenuItem82.Index = 24
        Me.MenuItem82.Text = "Web Control Property Settings"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 25
        Me.MenuItem3.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 26
        Me.MenuItem10.Text = "Cut"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 27
        Me.MenuItem7.Text = "Copy"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 28
        Me.MenuItem8.Text = "Paste"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 29
        Me.MenuItem9.Text = "Select All"
        '
        'MenuItem84
        '
        Me.MenuItem84.Index = 30
        Me.MenuItem84.Text = "-"
        '
        'MenuItem85
        '
        Me.MenuItem85.Index = 31
        Me.MenuItem85.Text = "Undo"
        '
        'MenuItem86
        '
        Me.MenuItem86.Index = 32
        Me.MenuItem86.Text = "Redo"
        '
        'MenuItem88
        '
        Me.MenuItem88.Index = 33
        Me.MenuItem88.Text = "-"
        '
        'MenuItem87
        '
        Me.MenuItem87.Index = 34
        Me.MenuItem87.Text = "Find/Replace"
        '
        'MenuItem92
        '
        Me.MenuItem92.Index = 35
        Me.MenuItem92.Text = "-"
        '
        'MenuItem94
        '
        Me.MenuItem94.Index = 36
        Me.MenuItem94.Text = "To Lower"
        '
        'MenuItem95
        '
        Me.MenuItem95.Index = 37
        Me.MenuItem95.Text = "To Upper"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.lblFTPRoot, Me.ToolStripStatusLabel2, Me.lblCurrentDirectory, Me.ToolStripStatusLabel1, Me.lblCurrentFile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 490)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(805, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel3.Text = "FTP Root:"
        '
        'lblFTPRoot
        '
        Me.lblFTPRoot.IsLink = True
        Me.lblFTPRoot.Name = "lblFTPRoot"
        Me.lblFTPRoot.Size = New System.Drawing.Size(44, 17)
        Me.lblFTPRoot.Text = "[None]"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(101, 17)
        Me.ToolStripStatusLabel2.Text = "Current Directory:"
        '
        'lblCurrentDirectory
        '
        Me.lblCurrentDirectory.Name = "lblCurrentDirectory"
        Me.lblCurrentDirectory.Size = New System.Drawing.Size(44, 17)
        Me.lblCurrentDirectory.Text = "[None]"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel1.Text = "Current File:"
        '
        'lblCurrentFile
        '
        Me.lblCurrentFile.Name = "lblCurrentFile"
        Me.lblCurrentFile.Size = New System.Drawing.Size(44, 17)
        Me.lblCurrentFile.Text = "[None]"
        '
        'colorDialog1
        '
        Me.colorDialog1.AllowFullOpen = False
        '
        'fontDialog1
        '
        Me.fontDialog1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fontDialog1.ScriptsOnly = True
        Me.fontDialog1.ShowColor = True
        '
        'ContextMenu4
        '
        Me.ContextMenu4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem78, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24, Me.MenuItem30, Me.MenuItem74, Me.MenuItem35, Me.MenuItem38, Me.MenuItem37, Me.MenuItem31, Me.MenuItem44, Me.MenuItem43, Me.MenuItem34, Me.MenuItem32, Me.MenuItem28, Me.MenuItem27, Me.MenuItem33, Me.MenuItem29, Me.MenuItem1, Me.MenuItem96, Me.MenuItem77, Me.MenuItem26, Me.MenuItem25, Me.MenuItem89, Me.MenuItem90})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "New Menu Item"
        '
        'MenuItem78
        '
        Me.MenuItem78.Index = 1
        Me.MenuItem78.Text = "New Menu Item And New Web Page"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "Edit Menu Item"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "Delete Menu Item"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 4
        Me.MenuItem24.Text = "-"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 5
        Me.MenuItem30.Text = "New Web Content Record"
        '
        'MenuItem74
        '
        Me.MenuItem74.Index = 6
        Me.MenuItem74.Text = "New Web Content Record for Selected Menu Item"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 7
        Me.MenuItem35.Text = "New Web Content Record And New Menu Item"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 8
        Me.MenuItem38.Text = "-"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 9
        Me.MenuItem37.Text = "Edit Associated Web Content Record(s) HTML"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 10
        Me.MenuItem31.Text = "Edit Associated Web Content Record(s)"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 11
        Me.MenuItem44.Text = "-"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 12
        Me.MenuItem43.Text = "Browse/Approve All Web Content Records"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 13
        Me.MenuItem34.Text = "-"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 14
        Me.MenuItem32.Text = "View Menu's URL In Browser"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 15
        Me.MenuItem28.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 16
        Me.MenuItem27.Text = "View Sample Web Menu Control In Browser"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 17
        Me.MenuItem33.Text = "-"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 18
        Me.MenuItem29.Text = "Get Associated Web Page"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 19
        Me.MenuItem1.Text = "-"
        '
        'MenuItem96
        '
        Me.MenuItem96.Index = 20
        Me.MenuItem96.Text = "View As ASP.NET Site Map XML"
        '
        'MenuItem77
        '
        Me.MenuItem77.Index = 21
        Me.MenuItem77.Text = "View As Google Site map XML"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 22
        Me.MenuItem26.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 23
        Me.MenuItem25.Text = "Refresh Web Menu"
        '
        'MenuItem89
        '
        Me.MenuItem89.Index = 24
        Me.MenuItem89.Text = "-"
        '
        'MenuItem90
        '
        Me.MenuItem90.Index = 25
        Me.MenuItem90.Text = "Find/Replace In Selected WebMenu And Sub Menus"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "WEB TEMPLATE MANAGER"
        '
        'ContextMenu5
        '
        Me.ContextMenu5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem36})
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 0
        Me.MenuItem36.Text = "Open Image In Local Program"
        '
        'ContextMenu6
        '
        Me.ContextMenu6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem80, Me.MenuItem79, Me.MenuItem40, Me.MenuItem39, Me.MenuItem46, Me.MenuItem45, Me.MenuItem41, Me.MenuItem42})
        '
        'MenuItem80
        '
        Me.MenuItem80.Index = 0
        Me.MenuItem80.Text = "Load Web Menu Grid View"
        '
        'MenuItem79
        '
        Me.MenuItem79.Index = 1
        Me.MenuItem79.Text = "-"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 2
        Me.MenuItem40.Text = "Edit Web Content HTML"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 3
        Me.MenuItem39.Text = "Edit Full Web Content Record"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 4
        Me.MenuItem46.Text = "-"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 5
        Me.MenuItem45.Text = "Browse/Approve Web Content Records"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 6
        Me.MenuItem41.Text = "-"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 7
        Me.MenuItem42.Text = "Edit Menu Item"
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.NotifyFilter = System.IO.NotifyFilters.FileName
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'ContextMenu7
        '
        Me.ContextMenu7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem97, Me.MenuItem99, Me.MenuItem100, Me.MenuItem101, Me.MenuItem102, Me.MenuItem104, Me.MenuItem105, Me.MenuItem106, Me.MenuItem107, Me.MenuItem108, Me.MenuItem109, Me.MenuItem110, Me.MenuItem116, Me.MenuItem117, Me.MenuItem118, Me.MenuItem119, Me.MenuItem126, Me.MenuItem125, Me.MenuItem127, Me.MenuItem128, Me.MenuItem131, Me.MenuItem132, Me.MenuItem133, Me.MenuItem134, Me.MenuItem135, Me.MenuItem136, Me.MenuItem137, Me.MenuItem138, Me.MenuItem139, Me.MenuItem140, Me.MenuItem141, Me.MenuItem142, Me.MenuItem143, Me.MenuItem144, Me.MenuItem145, Me.MenuItem146, Me.MenuItem147})
        '
        'MenuItem97
        '
        Me.MenuItem97.Index = 0
        Me.MenuItem97.Text = "Save Web File Changes On Server"
        '
        'MenuItem99
        '
        Me.MenuItem99.Index = 1
        Me.MenuItem99.Text = "-"
        '
        'MenuItem100
        '
        Me.MenuItem100.Index = 2
        Me.MenuItem100.Text = "View in Browser"
        '
        'MenuItem101
        '
        Me.MenuItem101.Index = 3
        Me.MenuItem101.Text = "-"
        '
        'MenuItem102
        '
        Me.MenuItem102.Index = 4
        Me.MenuItem102.Text = "External HTML Editor"
        '
        'MenuItem104
        '
        Me.MenuItem104.Index = 5
        Me.MenuItem104.Text = "-"
        '
        'MenuItem105
        '
        Me.MenuItem105.Index = 6
        Me.MenuItem105.Text = "Insert Web Content Control"
        '
        'MenuItem106
        '
        Me.MenuItem106.Index = 7
        Me.MenuItem106.Text = "Insert Web Content Image"
        '
        'MenuItem107
        '
        Me.MenuItem107.Index = 8
        Me.MenuItem107.Text = "Insert Web Content Lister Control"
        '
        'MenuItem108
        '
        Me.MenuItem108.Index = 9
        Me.MenuItem108.Text = "Insert Web Content Rotator Control"
        '
        'MenuItem109
        '
        Me.MenuItem109.Index = 10
        Me.MenuItem109.Text = "-"
        '
        'MenuItem110
        '
        Me.MenuItem110.Index = 11
        Me.MenuItem110.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem111, Me.MenuItem112, Me.MenuItem113, Me.MenuItem114, Me.MenuItem115})
        Me.MenuItem110.Text = "Insert Web Input Control"
        '
        'MenuItem111
        '
        Me.MenuItem111.Index = 0
        Me.MenuItem111.Text = "Insert Web Input Text Box"
        '
        'MenuItem112
        '
        Me.MenuItem112.Index = 1
        Me.MenuItem112.Text = "Insert Web Input Check Box"
        '
        'MenuItem113
        '
        Me.MenuItem113.Index = 2
        Me.MenuItem113.Text = "Insert Web Input Drop Down List"
        '
        'MenuItem114
        '
        Me.MenuItem114.Index = 3
        Me.MenuItem114.Text = "Insert Web Input Radio Button List"
        '
        'MenuItem115
        '
        Me.MenuItem115.Index = 4
        Me.MenuItem115.Text = "Insert Web Input Submit Button"
        '
        'MenuItem116
        '
        Me.MenuItem116.Index = 12
        Me.MenuItem116.Text = "-"
        '
        'MenuItem117
        '
        Me.MenuItem117.Index = 13
        Me.MenuItem117.Text = "Insert Web Menu Control"
        '
        'MenuItem118
        '
        Me.MenuItem118.Index = 14
        Me.MenuItem118.Text = "-"
        '
        'MenuItem119
        '
        Me.MenuItem119.Index = 15
        Me.MenuItem119.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem120, Me.MenuItem121, Me.MenuItem122, Me.MenuItem123, Me.MenuItem124})
        Me.MenuItem119.Text = "Insert Web Calendar Control"
        '
        'MenuItem120
        '
        Me.MenuItem120.Index = 0
        Me.MenuItem120.Text = "Events Calendar"
        '
        'MenuItem121
        '
        Me.MenuItem121.Index = 1
        Me.MenuItem121.Text = "Community Calendar"
        '
        'MenuItem122
        '
        Me.MenuItem122.Index = 2
        Me.MenuItem122.Text = "Organizational Calendar"
        '
        'MenuItem123
        '
        Me.MenuItem123.Index = 3
        Me.MenuItem123.Text = "Members Only Calendar"
        '
        'MenuItem124
        '
        Me.MenuItem124.Index = 4
        Me.MenuItem124.Text = "Internal Calendar"
        '
        'MenuItem126
        '
        Me.MenuItem126.Index = 16
        Me.MenuItem126.Text = "-"
        '
        'MenuItem125
        '
        Me.MenuItem125.Index = 17
        Me.MenuItem125.Text = "Insert Web Banner Control"
        '
        'MenuItem127
        '
        Me.MenuItem127.Index = 18
        Me.MenuItem127.Text = "-"
        '
        'MenuItem128
        '
        Me.MenuItem128.Index = 19
        Me.MenuItem128.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem129, Me.MenuItem130})
        Me.MenuItem128.Text = "Insert HTML"
        '
        'MenuItem129
        '
        Me.MenuItem129.Index = 0
        Me.MenuItem129.Text = "Insert Line Break"
        '
        'MenuItem130
        '
        Me.MenuItem130.Index = 1
        Me.MenuItem130.Text = "Insert Double Line Break"
        '
        'MenuItem131
        '
        Me.MenuItem131.Index = 20
        Me.MenuItem131.Text = "-"
        '
        'MenuItem132
        '
        Me.MenuItem132.Index = 21
        Me.MenuItem132.Text = "Insert Web Control"
        '
        'MenuItem133
        '
        Me.MenuItem133.Index = 22
        Me.MenuItem133.Text = "Edit Web Controls"
        '
        'MenuItem134
        '
        Me.MenuItem134.Index = 23
        Me.MenuItem134.Text = "Web Control Property Settings"
        '
        'MenuItem135
        '
        Me.MenuItem135.Index = 24
        Me.MenuItem135.Text = "-"
        '
        'MenuItem136
        '
        Me.MenuItem136.Index = 25
        Me.MenuItem136.Text = "Cut"
        '
        'MenuItem137
        '
        Me.MenuItem137.Index = 26
        Me.MenuItem137.Text = "Copy"
        '
        'MenuItem138
        '
        Me.MenuItem138.Index = 27
        Me.MenuItem138.Text = "Paste"
        '
        'MenuItem139
        '
        Me.MenuItem139.Index = 28
        Me.MenuItem139.Text = "Select All"
        '
        'MenuItem140
        '
        Me.MenuItem140.Index = 29
        Me.MenuItem140.Text = "-"
        '
        'MenuItem141
        '
        Me.MenuItem141.Index = 30
        Me.MenuItem141.Text = "Undo"
        '
        'MenuItem142
        '
        Me.MenuItem142.Index = 31
        Me.MenuItem142.Text = "Redo"
        '
        'MenuItem143
        '
        Me.MenuItem143.Index = 32
        Me.MenuItem143.Text = "-"
        '
        'MenuItem144
        '
        Me.MenuItem144.Index = 33
        Me.MenuItem144.Text = "Find/Replace"
        '
        'MenuItem145
        '
        Me.MenuItem145.Index = 34
        Me.MenuItem145.Text = "-"
        '
        'MenuItem146
        '
        Me.MenuItem146.Index = 35
        Me.MenuItem146.Text = "To Lower"
        '
        'MenuItem147
        '
        Me.MenuItem147.Index = 36
        Me.MenuItem147.Text = "To Upper"
        '
        'frmTemplateManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 512)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmTemplateManager"
        Me.Text = " Web Template Manager"
        Me.TabControl2.ResumeLayout(False)
        Me.tpWebFiles.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpTreeView.ResumeLayout(False)
        Me.tpGridView.ResumeLayout(False)
        CType(Me.dgWebMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
