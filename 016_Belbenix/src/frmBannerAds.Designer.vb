<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBannerAds
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgBannerAds As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents daBanners As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsBanners1 As Belbenix.dsBanners
    Friend WithEvents colBannerID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BannerID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BannerID As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colImageURl As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ImageURl As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ImageURl As Xceed.Grid.DataCell
    Friend WithEvents colNavigateURL As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1NavigateURL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1NavigateURL As Xceed.Grid.DataCell
    Friend WithEvents colAlternateText As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AlternateText As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AlternateText As Xceed.Grid.DataCell
    Friend WithEvents colKeyword As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Keyword As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Keyword As Xceed.Grid.DataCell
    Friend WithEvents colDisplayStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DisplayStartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DisplayStartDate As Xceed.Grid.DataCell
    Friend WithEvents colDisplayEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DisplayEndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DisplayEndDate As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colChangedBY As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ChangedBY As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBY As Xceed.Grid.DataCell
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents txtProfileIDLookUp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProfileID As System.Windows.Forms.TextBox
    Friend WithEvents DateViewer2 As Xceed.Grid.Viewers.DateViewer
    Friend WithEvents DateViewer1 As Xceed.Grid.Viewers.DateViewer
    Friend WithEvents colTarget As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1Target As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Target As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colBannerName As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1BannerName As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BannerName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblProfileName As Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBannerAds))
        Me.dgBannerAds = New Xceed.Grid.GridControl()
        Me.colBannerID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colImageURl = New Xceed.Grid.DataBoundColumn()
        Me.colNavigateURL = New Xceed.Grid.DataBoundColumn()
        Me.colAlternateText = New Xceed.Grid.DataBoundColumn()
        Me.colKeyword = New Xceed.Grid.DataBoundColumn()
        Me.colDisplayStartDate = New Xceed.Grid.DataBoundColumn()
        Me.DateViewer2 = New Xceed.Grid.Viewers.DateViewer()
        Me.colDisplayEndDate = New Xceed.Grid.DataBoundColumn()
        Me.DateViewer1 = New Xceed.Grid.Viewers.DateViewer()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBY = New Xceed.Grid.DataBoundColumn()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colTarget = New Xceed.Grid.DataBoundColumn()
        Me.colBannerName = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1BannerID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ImageURl = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NavigateURL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AlternateText = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Keyword = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DisplayStartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DisplayEndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBY = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Target = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BannerName = New Xceed.Grid.DataCell()
        Me.DsBanners1 = New Belbenix.dsBanners()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1BannerID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ImageURl = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NavigateURL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AlternateText = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Keyword = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DisplayStartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DisplayEndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBY = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Target = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BannerName = New Xceed.Grid.ColumnManagerCell()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.daBanners = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.txtProfileIDLookUp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileName = New System.Windows.Forms.Label()
        CType(Me.dgBannerAds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBanners1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgBannerAds
        '
        Me.dgBannerAds.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgBannerAds.Columns.Add(Me.colBannerID)
        Me.dgBannerAds.Columns.Add(Me.colProfileID)
        Me.dgBannerAds.Columns.Add(Me.colImageURl)
        Me.dgBannerAds.Columns.Add(Me.colNavigateURL)
        Me.dgBannerAds.Columns.Add(Me.colAlternateText)
        Me.dgBannerAds.Columns.Add(Me.colKeyword)
        Me.dgBannerAds.Columns.Add(Me.colDisplayStartDate)
        Me.dgBannerAds.Columns.Add(Me.colDisplayEndDate)
        Me.dgBannerAds.Columns.Add(Me.colDateCreated)
        Me.dgBannerAds.Columns.Add(Me.colDateChanged)
        Me.dgBannerAds.Columns.Add(Me.colChangedBY)
        Me.dgBannerAds.Columns.Add(Me.colASF)
        Me.dgBannerAds.Columns.Add(Me.colTarget)
        Me.dgBannerAds.Columns.Add(Me.colBannerName)
        Me.dgBannerAds.DataMember = "Banners"
        Me.dgBannerAds.DataRowTemplate = Me.dataRowTemplate1
        Me.dgBannerAds.DataSource = Me.DsBanners1
        Me.dgBannerAds.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgBannerAds.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgBannerAds.Location = New System.Drawing.Point(8, 104)
        Me.dgBannerAds.Name = "dgBannerAds"
        Me.dgBannerAds.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgBannerAds.Size = New System.Drawing.Size(712, 432)
        Me.dgBannerAds.TabIndex = 0
        '
        'colBannerID
        '
        Me.colBannerID.ReadOnly = True
        Me.colBannerID.Title = "BannerID"
        Me.colBannerID.VisibleIndex = 11
        Me.colBannerID.Initialize("BannerID")
        '
        'colProfileID
        '
        Me.colProfileID.ReadOnly = True
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 0
        Me.colProfileID.Initialize("ProfileID")
        '
        'colImageURl
        '
        Me.colImageURl.CellEditorManager = Nothing
        Me.colImageURl.Title = "Image URL (include http://)"
        Me.colImageURl.VisibleIndex = 4
        Me.colImageURl.Width = 391
        Me.colImageURl.Initialize("ImageURl")
        '
        'colNavigateURL
        '
        Me.colNavigateURL.MaxWidth = 32767
        Me.colNavigateURL.Title = "Navigate URL (include http://)"
        Me.colNavigateURL.VisibleIndex = 3
        Me.colNavigateURL.Width = 351
        Me.colNavigateURL.Initialize("NavigateURL")
        '
        'colAlternateText
        '
        Me.colAlternateText.Title = "Alternate Text (if no image is found)"
        Me.colAlternateText.VisibleIndex = 5
        Me.colAlternateText.Width = 428
        Me.colAlternateText.Initialize("AlternateText")
        '
        'colKeyword
        '
        Me.colKeyword.Title = "Keyword"
        Me.colKeyword.VisibleIndex = 2
        Me.colKeyword.Width = 196
        Me.colKeyword.Initialize("Keyword")
        '
        'colDisplayStartDate
        '
        Me.colDisplayStartDate.CellViewerManager = Me.DateViewer2
        Me.colDisplayStartDate.FormatSpecifier = "d"
        Me.colDisplayStartDate.Title = "Display Start Date"
        Me.colDisplayStartDate.VisibleIndex = 6
        Me.colDisplayStartDate.Width = 197
        Me.colDisplayStartDate.Initialize("DisplayStartDate")
        '
        'colDisplayEndDate
        '
        Me.colDisplayEndDate.CellViewerManager = Me.DateViewer1
        Me.colDisplayEndDate.FormatSpecifier = "d"
        Me.colDisplayEndDate.Title = "Display End Date"
        Me.colDisplayEndDate.VisibleIndex = 7
        Me.colDisplayEndDate.Width = 189
        Me.colDisplayEndDate.Initialize("DisplayEndDate")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.ReadOnly = True
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 8
        Me.colDateCreated.Width = 202
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.ReadOnly = True
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 9
        Me.colDateChanged.Width = 209
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBY
        '
        Me.colChangedBY.Title = "ChangedBY"
        Me.colChangedBY.Visible = False
        Me.colChangedBY.VisibleIndex = 10
        Me.colChangedBY.Width = 187
        Me.colChangedBY.Initialize("ChangedBY")
        '
        'colASF
        '
        Me.colASF.ReadOnly = True
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 1
        Me.colASF.Width = 203
        Me.colASF.Initialize("ASF")
        '
        'colTarget
        '
        Me.colTarget.Title = "Target"
        Me.colTarget.VisibleIndex = 12
        Me.colTarget.Width = 182
        Me.colTarget.Initialize("Target")
        '
        'colBannerName
        '
        Me.colBannerName.Title = "Banner Name"
        Me.colBannerName.VisibleIndex = 13
        Me.colBannerName.Width = 389
        Me.colBannerName.Initialize("BannerName")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BannerID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ImageURl)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NavigateURL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AlternateText)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Keyword)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DisplayStartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DisplayEndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBY)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Target)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BannerName)
        Me.dataRowTemplate1.Height = 20
        '
        'celldataRowTemplate1BannerID
        '
        Me.celldataRowTemplate1BannerID.Initialize("BannerID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1ImageURl
        '
        Me.celldataRowTemplate1ImageURl.Initialize("ImageURl")
        '
        'celldataRowTemplate1NavigateURL
        '
        Me.celldataRowTemplate1NavigateURL.Initialize("NavigateURL")
        '
        'celldataRowTemplate1AlternateText
        '
        Me.celldataRowTemplate1AlternateText.Initialize("AlternateText")
        '
        'celldataRowTemplate1Keyword
        '
        Me.celldataRowTemplate1Keyword.Initialize("Keyword")
        '
        'celldataRowTemplate1DisplayStartDate
        '
        Me.celldataRowTemplate1DisplayStartDate.Initialize("DisplayStartDate")
        '
        'celldataRowTemplate1DisplayEndDate
        '
        Me.celldataRowTemplate1DisplayEndDate.Initialize("DisplayEndDate")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBY
        '
        Me.celldataRowTemplate1ChangedBY.Initialize("ChangedBY")
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1Target
        '
        Me.celldataRowTemplate1Target.Initialize("Target")
        '
        'celldataRowTemplate1BannerName
        '
        Me.celldataRowTemplate1BannerName.Initialize("BannerName")
        '
        'DsBanners1
        '
        Me.DsBanners1.DataSetName = "dsBanners"
        Me.DsBanners1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsBanners1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BannerID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ImageURl)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NavigateURL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AlternateText)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Keyword)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DisplayStartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DisplayEndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBY)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Target)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BannerName)
        '
        'cellColumnManagerRow1BannerID
        '
        Me.cellColumnManagerRow1BannerID.Initialize("BannerID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1ImageURl
        '
        Me.cellColumnManagerRow1ImageURl.Initialize("ImageURl")
        '
        'cellColumnManagerRow1NavigateURL
        '
        Me.cellColumnManagerRow1NavigateURL.Initialize("NavigateURL")
        '
        'cellColumnManagerRow1AlternateText
        '
        Me.cellColumnManagerRow1AlternateText.Initialize("AlternateText")
        '
        'cellColumnManagerRow1Keyword
        '
        Me.cellColumnManagerRow1Keyword.Initialize("Keyword")
        '
        'cellColumnManagerRow1DisplayStartDate
        '
        Me.cellColumnManagerRow1DisplayStartDate.Initialize("DisplayStartDate")
        '
        'cellColumnManagerRow1DisplayEndDate
        '
        Me.cellColumnManagerRow1DisplayEndDate.Initialize("DisplayEndDate")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBY
        '
        Me.cellColumnManagerRow1ChangedBY.Initialize("ChangedBY")
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1Target
        '
        Me.cellColumnManagerRow1Target.Initialize("Target")
        '
        'cellColumnManagerRow1BannerName
        '
        Me.cellColumnManagerRow1BannerName.Initialize("BannerName")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4, Me.MenuItem1, Me.MenuItem3, Me.MenuItem6, Me.MenuItem5})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Save Changes"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "New Banner Ad"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "Delete Banner Ad"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "Look Up ProfileID"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(496, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "BANNER ADS"
        '
        'daBanners
        '
        Me.daBanners.DeleteCommand = Me.SqlDeleteCommand1
        Me.daBanners.InsertCommand = Me.SqlInsertCommand1
        Me.daBanners.SelectCommand = Me.SqlSelectCommand1
        Me.daBanners.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Banners", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BannerID", "BannerID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ImageURl", "ImageURl"), New System.Data.Common.DataColumnMapping("NavigateURL", "NavigateURL"), New System.Data.Common.DataColumnMapping("AlternateText", "AlternateText"), New System.Data.Common.DataColumnMapping("Keyword", "Keyword"), New System.Data.Common.DataColumnMapping("DisplayStartDate", "DisplayStartDate"), New System.Data.Common.DataColumnMapping("DisplayEndDate", "DisplayEndDate"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBY", "ChangedBY"), New System.Data.Common.DataColumnMapping("Target", "Target"), New System.Data.Common.DataColumnMapping("BannerName", "BannerName")})})
        Me.daBanners.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_BannerID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BannerID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Keyword", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Keyword", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Keyword", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Keyword", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DisplayStartDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayStartDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DisplayStartDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayStartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DisplayEndDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayEndDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DisplayEndDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayEndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBY", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBY", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Target", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Target", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Target", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Target", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_BannerName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "BannerName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_BannerName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BannerName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@ImageURl", System.Data.SqlDbType.NText, 0, "ImageURl"), New System.Data.SqlClient.SqlParameter("@NavigateURL", System.Data.SqlDbType.NText, 0, "NavigateURL"), New System.Data.SqlClient.SqlParameter("@AlternateText", System.Data.SqlDbType.NText, 0, "AlternateText"), New System.Data.SqlClient.SqlParameter("@Keyword", System.Data.SqlDbType.NVarChar, 0, "Keyword"), New System.Data.SqlClient.SqlParameter("@DisplayStartDate", System.Data.SqlDbType.DateTime, 0, "DisplayStartDate"), New System.Data.SqlClient.SqlParameter("@DisplayEndDate", System.Data.SqlDbType.DateTime, 0, "DisplayEndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBY", System.Data.SqlDbType.NVarChar, 0, "ChangedBY"), New System.Data.SqlClient.SqlParameter("@Target", System.Data.SqlDbType.NVarChar, 0, "Target"), New System.Data.SqlClient.SqlParameter("@BannerName", System.Data.SqlDbType.NVarChar, 0, "BannerName")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT BannerID, ProfileID, ImageURl, NavigateURL, AlternateText, Keyword, Displ" & _
        "ayStartDate, DisplayEndDate, DateCreated, DateChanged, ChangedBY, Target, Banner" & _
        "Name FROM Banners"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 0, "ProfileID"), New System.Data.SqlClient.SqlParameter("@ImageURl", System.Data.SqlDbType.NText, 0, "ImageURl"), New System.Data.SqlClient.SqlParameter("@NavigateURL", System.Data.SqlDbType.NText, 0, "NavigateURL"), New System.Data.SqlClient.SqlParameter("@AlternateText", System.Data.SqlDbType.NText, 0, "AlternateText"), New System.Data.SqlClient.SqlParameter("@Keyword", System.Data.SqlDbType.NVarChar, 0, "Keyword"), New System.Data.SqlClient.SqlParameter("@DisplayStartDate", System.Data.SqlDbType.DateTime, 0, "DisplayStartDate"), New System.Data.SqlClient.SqlParameter("@DisplayEndDate", System.Data.SqlDbType.DateTime, 0, "DisplayEndDate"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 0, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 0, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBY", System.Data.SqlDbType.NVarChar, 0, "ChangedBY"), New System.Data.SqlClient.SqlParameter("@Target", System.Data.SqlDbType.NVarChar, 0, "Target"), New System.Data.SqlClient.SqlParameter("@BannerName", System.Data.SqlDbType.NVarChar, 0, "BannerName"), New System.Data.SqlClient.SqlParameter("@Original_BannerID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BannerID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ProfileID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfileID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Keyword", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Keyword", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Keyword", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Keyword", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DisplayStartDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayStartDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DisplayStartDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayStartDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DisplayEndDate", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DisplayEndDate", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DisplayEndDate", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DisplayEndDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBY", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBY", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBY", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Target", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Target", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Target", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Target", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_BannerName", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "BannerName", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_BannerName", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BannerName", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@BannerID", System.Data.SqlDbType.Int, 4, "BannerID")})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 80)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 2
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(200, 80)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Through"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(312, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Display Banner Ads Whose Start Dates Are From "
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(656, 80)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(64, 23)
        Me.cmdRefresh.TabIndex = 6
        Me.cmdRefresh.Text = "Refresh"
        '
        'txtProfileIDLookUp
        '
        Me.txtProfileIDLookUp.Location = New System.Drawing.Point(656, 32)
        Me.txtProfileIDLookUp.Name = "txtProfileIDLookUp"
        Me.txtProfileIDLookUp.Size = New System.Drawing.Size(64, 22)
        Me.txtProfileIDLookUp.TabIndex = 7
        Me.txtProfileIDLookUp.Text = "0"
        Me.txtProfileIDLookUp.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.Label4.Location = New System.Drawing.Point(16, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(512, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "(Right click the datagrid to Add/Edit/Delete Banner Ads)"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(656, 8)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.Size = New System.Drawing.Size(64, 22)
        Me.txtProfileID.TabIndex = 9
        Me.txtProfileID.Text = "0"
        Me.txtProfileID.Visible = False
        '
        'lblProfileName
        '
        Me.lblProfileName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(16, 40)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(512, 16)
        Me.lblProfileName.TabIndex = 10
        '
        'frmBannerAds
        '
        Me.ClientSize = New System.Drawing.Size(732, 542)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtProfileIDLookUp)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgBannerAds)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBannerAds"
        Me.Text = "Banner Ads"
        CType(Me.dgBannerAds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBanners1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
