<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportExplorer
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.dgReports = New Xceed.Grid.GridControl()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colFileName = New Xceed.Grid.DataBoundColumn()
        Me.colFilePath = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colAuthor = New Xceed.Grid.DataBoundColumn()
        Me.colComments = New Xceed.Grid.DataBoundColumn()
        Me.colKeywords = New Xceed.Grid.DataBoundColumn()
        Me.colSubject = New Xceed.Grid.DataBoundColumn()
        Me.colParameters = New Xceed.Grid.DataBoundColumn()
        Me.colRecordSelectionFormula = New Xceed.Grid.DataBoundColumn()
        Me.colGroupSelectionFormula = New Xceed.Grid.DataBoundColumn()
        Me.colFormulas = New Xceed.Grid.DataBoundColumn()
        Me.colSQL = New Xceed.Grid.DataBoundColumn()
        Me.colGroupBy = New Xceed.Grid.DataBoundColumn()
        Me.colSortBy = New Xceed.Grid.DataBoundColumn()
        Me.colCustom = New Xceed.Grid.DataBoundColumn()
        Me.colSourceDataTables = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FileName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FilePath = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Author = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Comments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Keywords = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Subject = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Parameters = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RecordSelectionFormula = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GroupSelectionFormula = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Formulas = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SQL = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GroupBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SortBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SourceDataTables = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.DsReportMetaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsReportMeta = New Belbenix.dsReportMeta()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FileName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FilePath = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Author = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Comments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Keywords = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Subject = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Parameters = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RecordSelectionFormula = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GroupSelectionFormula = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Formulas = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SQL = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1GroupBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SortBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Custom = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SourceDataTables = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lnkClear = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ddReportClass = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddSearchField = New System.Windows.Forms.ComboBox()
        Me.lnkSearch = New System.Windows.Forms.LinkLabel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblLastUpdated = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtDateChanged = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lnkEdit = New System.Windows.Forms.LinkLabel()
        Me.lnkRunReport = New System.Windows.Forms.LinkLabel()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lnkSave = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkCustom = New System.Windows.Forms.CheckBox()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAuthor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddSubject = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtParameters = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtSort = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.txtGroupBy = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtDatabaseTables = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtRecordSelection = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtGroupSelection = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtFormulas = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtSQLStatement = New System.Windows.Forms.TextBox()
        Me.lnkRebuildMeta = New System.Windows.Forms.LinkLabel()
        Me.celldataRowTemplate1ID1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FileName1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FilePath1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Title1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Author1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Comments1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Keywords1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Subject1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Parameters1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RecordSelectionFormula1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GroupSelectionFormula1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Formulas1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SQL1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1GroupBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SortBy1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Custom1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SourceDataTables1 = New Xceed.Grid.DataCell()
        Me.dsSearchFields = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsReportMetaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsReportMeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.dsSearchFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgReports
        '
        Me.dgReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgReports.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgReports.Columns.Add(Me.colID)
        Me.dgReports.Columns.Add(Me.colFileName)
        Me.dgReports.Columns.Add(Me.colFilePath)
        Me.dgReports.Columns.Add(Me.colTitle)
        Me.dgReports.Columns.Add(Me.colAuthor)
        Me.dgReports.Columns.Add(Me.colComments)
        Me.dgReports.Columns.Add(Me.colKeywords)
        Me.dgReports.Columns.Add(Me.colSubject)
        Me.dgReports.Columns.Add(Me.colParameters)
        Me.dgReports.Columns.Add(Me.colRecordSelectionFormula)
        Me.dgReports.Columns.Add(Me.colGroupSelectionFormula)
        Me.dgReports.Columns.Add(Me.colFormulas)
        Me.dgReports.Columns.Add(Me.colSQL)
        Me.dgReports.Columns.Add(Me.colGroupBy)
        Me.dgReports.Columns.Add(Me.colSortBy)
        Me.dgReports.Columns.Add(Me.colCustom)
        Me.dgReports.Columns.Add(Me.colSourceDataTables)
        Me.dgReports.Columns.Add(Me.colDateChanged)
        Me.dgReports.DataRowTemplate = Me.dataRowTemplate1
        Me.dgReports.DataSource = Me.DsReportMetaBindingSource
        Me.dgReports.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgReports.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgReports.Location = New System.Drawing.Point(3, 22)
        Me.dgReports.Name = "dgReports"
        Me.dgReports.ReadOnly = True
        Me.dgReports.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgReports.Size = New System.Drawing.Size(372, 572)
        Me.dgReports.TabIndex = 0
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.Visible = False
        Me.colID.VisibleIndex = 15
        '
        'colFileName
        '
        Me.colFileName.Title = "File Name"
        Me.colFileName.VisibleIndex = 0
        Me.colFileName.Width = 288
        '
        'colFilePath
        '
        Me.colFilePath.Title = "File Path"
        Me.colFilePath.VisibleIndex = 16
        Me.colFilePath.Width = 676
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 2
        Me.colTitle.Width = 274
        '
        'colAuthor
        '
        Me.colAuthor.Title = "Author"
        Me.colAuthor.VisibleIndex = 3
        Me.colAuthor.Width = 255
        '
        'colComments
        '
        Me.colComments.Title = "Comments"
        Me.colComments.VisibleIndex = 4
        Me.colComments.Width = 332
        '
        'colKeywords
        '
        Me.colKeywords.Title = "Keywords"
        Me.colKeywords.VisibleIndex = 5
        Me.colKeywords.Width = 288
        '
        'colSubject
        '
        Me.colSubject.Title = "Subject"
        Me.colSubject.VisibleIndex = 6
        Me.colSubject.Width = 281
        '
        'colParameters
        '
        Me.colParameters.Title = "Parameters"
        Me.colParameters.VisibleIndex = 7
        Me.colParameters.Width = 251
        '
        'colRecordSelectionFormula
        '
        Me.colRecordSelectionFormula.Title = "Record Selection"
        Me.colRecordSelectionFormula.VisibleIndex = 8
        Me.colRecordSelectionFormula.Width = 317
        '
        'colGroupSelectionFormula
        '
        Me.colGroupSelectionFormula.Title = "Group Selection "
        Me.colGroupSelectionFormula.VisibleIndex = 9
        Me.colGroupSelectionFormula.Width = 358
        '
        'colFormulas
        '
        Me.colFormulas.Title = "Formulas"
        Me.colFormulas.VisibleIndex = 10
        Me.colFormulas.Width = 341
        '
        'colSQL
        '
        Me.colSQL.Title = "SQL Statement"
        Me.colSQL.VisibleIndex = 11
        Me.colSQL.Width = 396
        '
        'colGroupBy
        '
        Me.colGroupBy.Title = "Group By"
        Me.colGroupBy.VisibleIndex = 12
        Me.colGroupBy.Width = 291
        '
        'colSortBy
        '
        Me.colSortBy.Title = "Sort By"
        Me.colSortBy.VisibleIndex = 13
        Me.colSortBy.Width = 258
        '
        'colCustom
        '
        Me.colCustom.Title = "Custom"
        Me.colCustom.VisibleIndex = 1
        Me.colCustom.Width = 64
        '
        'colSourceDataTables
        '
        Me.colSourceDataTables.Title = "Database Tables"
        Me.colSourceDataTables.VisibleIndex = 14
        Me.colSourceDataTables.Width = 318
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 17
        Me.colDateChanged.Width = 270
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FileName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FilePath)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Title)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Author)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Comments)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Keywords)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Subject)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Parameters)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RecordSelectionFormula)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GroupSelectionFormula)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Formulas)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SQL)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1GroupBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SortBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Custom)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SourceDataTables)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        '
        'DsReportMetaBindingSource
        '
        Me.DsReportMetaBindingSource.DataMember = "ReportMeta"
        Me.DsReportMetaBindingSource.DataSource = Me.DsReportMeta
        '
        'DsReportMeta
        '
        Me.DsReportMeta.DataSetName = "dsReportMeta"
        Me.DsReportMeta.EnforceConstraints = False
        Me.DsReportMeta.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FileName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FilePath)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Title)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Author)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Comments)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Keywords)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Subject)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Parameters)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RecordSelectionFormula)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GroupSelectionFormula)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Formulas)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SQL)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1GroupBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SortBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Custom)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SourceDataTables)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Location = New System.Drawing.Point(291, 4)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(626, 18)
        Me.lblStatus.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkClear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ddReportClass)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ddSearchField)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lnkSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLastUpdated)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(917, 680)
        Me.SplitContainer1.SplitterDistance = 77
        Me.SplitContainer1.TabIndex = 4
        '
        'lnkClear
        '
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Location = New System.Drawing.Point(765, 48)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(40, 14)
        Me.lnkClear.TabIndex = 13
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(540, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 14)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Report Class:"
        '
        'ddReportClass
        '
        Me.ddReportClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddReportClass.FormattingEnabled = True
        Me.ddReportClass.Items.AddRange(New Object() {"Any", "Custom Report", "Standard Report"})
        Me.ddReportClass.Location = New System.Drawing.Point(543, 45)
        Me.ddReportClass.Name = "ddReportClass"
        Me.ddReportClass.Size = New System.Drawing.Size(160, 22)
        Me.ddReportClass.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(287, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 14)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Search Field:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 14)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Search Keyword"
        '
        'ddSearchField
        '
        Me.ddSearchField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddSearchField.FormattingEnabled = True
        Me.ddSearchField.Location = New System.Drawing.Point(289, 45)
        Me.ddSearchField.Name = "ddSearchField"
        Me.ddSearchField.Size = New System.Drawing.Size(248, 22)
        Me.ddSearchField.TabIndex = 8
        '
        'lnkSearch
        '
        Me.lnkSearch.AutoSize = True
        Me.lnkSearch.Location = New System.Drawing.Point(709, 48)
        Me.lnkSearch.Name = "lnkSearch"
        Me.lnkSearch.Size = New System.Drawing.Size(50, 14)
        Me.lnkSearch.TabIndex = 7
        Me.lnkSearch.TabStop = True
        Me.lnkSearch.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(6, 45)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(277, 22)
        Me.txtSearch.TabIndex = 6
        '
        'lblLastUpdated
        '
        Me.lblLastUpdated.AutoSize = True
        Me.lblLastUpdated.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdated.Location = New System.Drawing.Point(118, 9)
        Me.lblLastUpdated.Name = "lblLastUpdated"
        Me.lblLastUpdated.Size = New System.Drawing.Size(238, 12)
        Me.lblLastUpdated.TabIndex = 5
        Me.lblLastUpdated.Text = "(Report Meta Information Last Updated: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Report Explorer"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgReports)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Size = New System.Drawing.Size(913, 595)
        Me.SplitContainer2.SplitterDistance = 378
        Me.SplitContainer2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Select Report..."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(531, 595)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtTitle)
        Me.TabPage1.Controls.Add(Me.txtDateChanged)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.lnkEdit)
        Me.TabPage1.Controls.Add(Me.lnkRunReport)
        Me.TabPage1.Controls.Add(Me.txtID)
        Me.TabPage1.Controls.Add(Me.lnkSave)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.chkCustom)
        Me.TabPage1.Controls.Add(Me.txtComments)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtKeywords)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtAuthor)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.ddSubject)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtFilePath)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtFileName)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 42)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(523, 549)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Title", True))
        Me.txtTitle.Location = New System.Drawing.Point(127, 91)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(387, 22)
        Me.txtTitle.TabIndex = 22
        '
        'txtDateChanged
        '
        Me.txtDateChanged.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateChanged.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "DateChanged", True))
        Me.txtDateChanged.Location = New System.Drawing.Point(127, 63)
        Me.txtDateChanged.Name = "txtDateChanged"
        Me.txtDateChanged.ReadOnly = True
        Me.txtDateChanged.Size = New System.Drawing.Size(387, 22)
        Me.txtDateChanged.TabIndex = 21
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 14)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Date Changed:"
        '
        'lnkEdit
        '
        Me.lnkEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkEdit.AutoSize = True
        Me.lnkEdit.Location = New System.Drawing.Point(208, 536)
        Me.lnkEdit.Name = "lnkEdit"
        Me.lnkEdit.Size = New System.Drawing.Size(77, 14)
        Me.lnkEdit.TabIndex = 19
        Me.lnkEdit.TabStop = True
        Me.lnkEdit.Text = "Edit Report"
        Me.lnkEdit.Visible = False
        '
        'lnkRunReport
        '
        Me.lnkRunReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkRunReport.AutoSize = True
        Me.lnkRunReport.Location = New System.Drawing.Point(124, 536)
        Me.lnkRunReport.Name = "lnkRunReport"
        Me.lnkRunReport.Size = New System.Drawing.Size(77, 14)
        Me.lnkRunReport.TabIndex = 18
        Me.lnkRunReport.TabStop = True
        Me.lnkRunReport.Text = "Run Report"
        '
        'txtID
        '
        Me.txtID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "ID", True))
        Me.txtID.Location = New System.Drawing.Point(507, 539)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(35, 22)
        Me.txtID.TabIndex = 17
        Me.txtID.Visible = False
        '
        'lnkSave
        '
        Me.lnkSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkSave.AutoSize = True
        Me.lnkSave.Location = New System.Drawing.Point(291, 536)
        Me.lnkSave.Name = "lnkSave"
        Me.lnkSave.Size = New System.Drawing.Size(210, 14)
        Me.lnkSave.TabIndex = 16
        Me.lnkSave.TabStop = True
        Me.lnkSave.Text = "Save Meta Information Changes"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 14)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Author:"
        '
        'chkCustom
        '
        Me.chkCustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCustom.AutoSize = True
        Me.chkCustom.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsReportMetaBindingSource, "Custom", True))
        Me.chkCustom.Enabled = False
        Me.chkCustom.Location = New System.Drawing.Point(440, 9)
        Me.chkCustom.Name = "chkCustom"
        Me.chkCustom.Size = New System.Drawing.Size(74, 18)
        Me.chkCustom.TabIndex = 14
        Me.chkCustom.Text = "Custom"
        Me.chkCustom.UseVisualStyleBackColor = True
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtComments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Comments", True))
        Me.txtComments.Location = New System.Drawing.Point(127, 205)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(387, 328)
        Me.txtComments.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 14)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Comments:"
        '
        'txtKeywords
        '
        Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKeywords.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Keywords", True))
        Me.txtKeywords.Location = New System.Drawing.Point(127, 175)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(387, 22)
        Me.txtKeywords.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 14)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Keywords:"
        '
        'txtAuthor
        '
        Me.txtAuthor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAuthor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Author", True))
        Me.txtAuthor.Location = New System.Drawing.Point(127, 147)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(387, 22)
        Me.txtAuthor.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 14)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Subject/Type:"
        '
        'ddSubject
        '
        Me.ddSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddSubject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Subject", True))
        Me.ddSubject.FormattingEnabled = True
        Me.ddSubject.Items.AddRange(New Object() {"Profile", "Member", "Referral", "Contact", "Task", "Event", "Committee", "Revenue", "Sales", "Web", "Exception", "Admin"})
        Me.ddSubject.Location = New System.Drawing.Point(127, 119)
        Me.ddSubject.Name = "ddSubject"
        Me.ddSubject.Size = New System.Drawing.Size(387, 22)
        Me.ddSubject.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 14)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Menu Title:"
        '
        'txtFilePath
        '
        Me.txtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilePath.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "FilePath", True))
        Me.txtFilePath.Location = New System.Drawing.Point(127, 35)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(387, 22)
        Me.txtFilePath.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "File Path:"
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "FileName", True))
        Me.txtFileName.Location = New System.Drawing.Point(127, 7)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(307, 22)
        Me.txtFileName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "File Name:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtParameters)
        Me.TabPage2.Location = New System.Drawing.Point(4, 40)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(523, 551)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Parameters"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtParameters
        '
        Me.txtParameters.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Parameters", True))
        Me.txtParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParameters.Location = New System.Drawing.Point(3, 3)
        Me.txtParameters.Multiline = True
        Me.txtParameters.Name = "txtParameters"
        Me.txtParameters.ReadOnly = True
        Me.txtParameters.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtParameters.Size = New System.Drawing.Size(517, 545)
        Me.txtParameters.TabIndex = 15
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.txtSort)
        Me.TabPage8.Location = New System.Drawing.Point(4, 40)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(523, 551)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Sort By"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'txtSort
        '
        Me.txtSort.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "SortBy", True))
        Me.txtSort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSort.Location = New System.Drawing.Point(0, 0)
        Me.txtSort.Multiline = True
        Me.txtSort.Name = "txtSort"
        Me.txtSort.ReadOnly = True
        Me.txtSort.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSort.Size = New System.Drawing.Size(523, 551)
        Me.txtSort.TabIndex = 17
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.txtGroupBy)
        Me.TabPage9.Location = New System.Drawing.Point(4, 40)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(523, 551)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Group By"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'txtGroupBy
        '
        Me.txtGroupBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "GroupBy", True))
        Me.txtGroupBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGroupBy.Location = New System.Drawing.Point(0, 0)
        Me.txtGroupBy.Multiline = True
        Me.txtGroupBy.Name = "txtGroupBy"
        Me.txtGroupBy.ReadOnly = True
        Me.txtGroupBy.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGroupBy.Size = New System.Drawing.Size(523, 551)
        Me.txtGroupBy.TabIndex = 17
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.txtDatabaseTables)
        Me.TabPage6.Location = New System.Drawing.Point(4, 40)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(523, 551)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Database Tables"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'txtDatabaseTables
        '
        Me.txtDatabaseTables.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "SourceDataTables", True))
        Me.txtDatabaseTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDatabaseTables.Location = New System.Drawing.Point(0, 0)
        Me.txtDatabaseTables.Multiline = True
        Me.txtDatabaseTables.Name = "txtDatabaseTables"
        Me.txtDatabaseTables.ReadOnly = True
        Me.txtDatabaseTables.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDatabaseTables.Size = New System.Drawing.Size(523, 551)
        Me.txtDatabaseTables.TabIndex = 16
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtRecordSelection)
        Me.TabPage3.Location = New System.Drawing.Point(4, 40)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(523, 551)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Record Selection"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtRecordSelection
        '
        Me.txtRecordSelection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "RecordSelectionFormula", True))
        Me.txtRecordSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRecordSelection.Location = New System.Drawing.Point(0, 0)
        Me.txtRecordSelection.Multiline = True
        Me.txtRecordSelection.Name = "txtRecordSelection"
        Me.txtRecordSelection.ReadOnly = True
        Me.txtRecordSelection.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRecordSelection.Size = New System.Drawing.Size(523, 551)
        Me.txtRecordSelection.TabIndex = 15
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtGroupSelection)
        Me.TabPage4.Location = New System.Drawing.Point(4, 40)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(523, 551)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Group Selection"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtGroupSelection
        '
        Me.txtGroupSelection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "GroupSelectionFormula", True))
        Me.txtGroupSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGroupSelection.Location = New System.Drawing.Point(0, 0)
        Me.txtGroupSelection.Multiline = True
        Me.txtGroupSelection.Name = "txtGroupSelection"
        Me.txtGroupSelection.ReadOnly = True
        Me.txtGroupSelection.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtGroupSelection.Size = New System.Drawing.Size(523, 551)
        Me.txtGroupSelection.TabIndex = 16
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.txtFormulas)
        Me.TabPage7.Location = New System.Drawing.Point(4, 40)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(523, 551)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Formulas"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'txtFormulas
        '
        Me.txtFormulas.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "Formulas", True))
        Me.txtFormulas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFormulas.Location = New System.Drawing.Point(0, 0)
        Me.txtFormulas.Multiline = True
        Me.txtFormulas.Name = "txtFormulas"
        Me.txtFormulas.ReadOnly = True
        Me.txtFormulas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFormulas.Size = New System.Drawing.Size(523, 551)
        Me.txtFormulas.TabIndex = 17
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtSQLStatement)
        Me.TabPage5.Location = New System.Drawing.Point(4, 40)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(523, 551)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "SQL Statement"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtSQLStatement
        '
        Me.txtSQLStatement.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsReportMetaBindingSource, "SQL", True))
        Me.txtSQLStatement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSQLStatement.Location = New System.Drawing.Point(0, 0)
        Me.txtSQLStatement.Multiline = True
        Me.txtSQLStatement.Name = "txtSQLStatement"
        Me.txtSQLStatement.ReadOnly = True
        Me.txtSQLStatement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQLStatement.Size = New System.Drawing.Size(523, 551)
        Me.txtSQLStatement.TabIndex = 16
        '
        'lnkRebuildMeta
        '
        Me.lnkRebuildMeta.AutoSize = True
        Me.lnkRebuildMeta.Location = New System.Drawing.Point(3, 4)
        Me.lnkRebuildMeta.Name = "lnkRebuildMeta"
        Me.lnkRebuildMeta.Size = New System.Drawing.Size(211, 14)
        Me.lnkRebuildMeta.TabIndex = 4
        Me.lnkRebuildMeta.TabStop = True
        Me.lnkRebuildMeta.Text = "Update Report Meta Information"
        '
        'dsSearchFields
        '
        Me.dsSearchFields.DataSetName = "NewDataSet"
        Me.dsSearchFields.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "DisplayName"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "FieldName"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.lblStatus)
        Me.SplitContainer3.Panel2.Controls.Add(Me.lnkRebuildMeta)
        Me.SplitContainer3.Size = New System.Drawing.Size(917, 709)
        Me.SplitContainer3.SplitterDistance = 680
        Me.SplitContainer3.TabIndex = 5
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'frmReportExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 709)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmReportExplorer"
        Me.Text = "Report Explorer"
        CType(Me.dgReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsReportMetaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsReportMeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dsSearchFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgReports As Xceed.Grid.GridControl

    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow

    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow

    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow

    Friend WithEvents DsReportMetaBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsReportMeta As dsReportMeta
    Friend WithEvents cellColumnManagerRow1ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FileName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FilePath As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Author As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Comments As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Keywords As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Subject As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Parameters As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RecordSelectionFormula As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1GroupSelectionFormula As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Formulas As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SQL As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1GroupBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SortBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Custom As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SourceDataTables As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFilePath As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAuthor As Xceed.Grid.DataBoundColumn
    Friend WithEvents colComments As Xceed.Grid.DataBoundColumn
    Friend WithEvents colKeywords As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSubject As Xceed.Grid.DataBoundColumn
    Friend WithEvents colParameters As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRecordSelectionFormula As Xceed.Grid.DataBoundColumn
    Friend WithEvents colGroupSelectionFormula As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFormulas As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSQL As Xceed.Grid.DataBoundColumn
    Friend WithEvents colGroupBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSortBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCustom As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSourceDataTables As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FileName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FilePath As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Author As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Comments As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Keywords As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Subject As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Parameters As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RecordSelectionFormula As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1GroupSelectionFormula As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Formulas As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SQL As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1GroupBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SortBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Custom As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SourceDataTables As Xceed.Grid.DataCell
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents celldataRowTemplate1ID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FileName1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FilePath1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Title1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Author1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Comments1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Keywords1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Subject1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Parameters1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RecordSelectionFormula1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1GroupSelectionFormula1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Formulas1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SQL1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1GroupBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SortBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Custom1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SourceDataTables1 As Xceed.Grid.DataCell
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddSubject As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents lnkRebuildMeta As System.Windows.Forms.LinkLabel
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtParameters As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtRecordSelection As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupSelection As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabaseTables As System.Windows.Forms.TextBox
    Friend WithEvents txtSQLStatement As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents chkCustom As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFormulas As System.Windows.Forms.TextBox
    Friend WithEvents txtSort As System.Windows.Forms.TextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents txtGroupBy As System.Windows.Forms.TextBox
    Friend WithEvents lblLastUpdated As System.Windows.Forms.Label
    Friend WithEvents lnkSave As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents ddSearchField As System.Windows.Forms.ComboBox
    Friend WithEvents dsSearchFields As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ddReportClass As System.Windows.Forms.ComboBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnkRunReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtDateChanged As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
End Class
