<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticlesBrowser
    Inherits Belbenix.WC_WindowsForm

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

    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblKeyword As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents daArticles As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DsArticles1 As Belbenix.dsArticles
    Friend WithEvents dgArticles As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents colArticleID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ArticleID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ArticleID As Xceed.Grid.DataCell
    Friend WithEvents colShortDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ShortDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ShortDescr As Xceed.Grid.DataCell
    Friend WithEvents colLongDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1LongDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1LongDescr As Xceed.Grid.DataCell
    Friend WithEvents colArticleDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ArticleDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ArticleDate As Xceed.Grid.DataCell
    Friend WithEvents colArticleType As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ArticleType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ArticleType As Xceed.Grid.DataCell
    Friend WithEvents colStartDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1StartDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1StartDate As Xceed.Grid.DataCell
    Friend WithEvents colEndDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1EndDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1EndDate As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colHeadline As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Headline As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Headline As Xceed.Grid.DataCell

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArticlesBrowser))
        Me.DsArticles1 = New Belbenix.dsArticles()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.lblKeyword = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.daArticles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgArticles = New Xceed.Grid.GridControl()
        Me.colArticleID = New Xceed.Grid.DataBoundColumn()
        Me.colShortDescr = New Xceed.Grid.DataBoundColumn()
        Me.colLongDescr = New Xceed.Grid.DataBoundColumn()
        Me.colArticleDate = New Xceed.Grid.DataBoundColumn()
        Me.colArticleType = New Xceed.Grid.DataBoundColumn()
        Me.colStartDate = New Xceed.Grid.DataBoundColumn()
        Me.colEndDate = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colHeadline = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ArticleID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ShortDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LongDescr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ArticleDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ArticleType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1StartDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EndDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Headline = New Xceed.Grid.DataCell()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ArticleID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ShortDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LongDescr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ArticleDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ArticleType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1StartDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EndDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Headline = New Xceed.Grid.ColumnManagerCell()
        CType(Me.DsArticles1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgArticles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DsArticles1
        '
        Me.DsArticles1.DataSetName = "dsArticles"
        Me.DsArticles1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsArticles1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(144, 104)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 24)
        Me.cmdSelect.TabIndex = 8
        Me.cmdSelect.Text = "Select"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(16, 104)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(120, 24)
        Me.cmdPreview.TabIndex = 7
        Me.cmdPreview.Text = "Preview"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(344, 24)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Select Articles"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(264, 64)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(384, 22)
        Me.txtSearch.TabIndex = 20
        '
        'lblKeyword
        '
        Me.lblKeyword.Location = New System.Drawing.Point(264, 48)
        Me.lblKeyword.Name = "lblKeyword"
        Me.lblKeyword.Size = New System.Drawing.Size(184, 16)
        Me.lblKeyword.TabIndex = 22
        Me.lblKeyword.Text = "Search By Short Name"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Start Date"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(16, 64)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(104, 22)
        Me.dteStartDate.TabIndex = 24
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(144, 64)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(104, 22)
        Me.dteEndDate.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(144, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "End Date"
        '
        'daArticles
        '
        Me.daArticles.DeleteCommand = Me.SqlDeleteCommand1
        Me.daArticles.InsertCommand = Me.SqlInsertCommand1
        Me.daArticles.SelectCommand = Me.SqlSelectCommand1
        Me.daArticles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "NewsArticles", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ArticleID", "ArticleID"), New System.Data.Common.DataColumnMapping("ShortDescr", "ShortDescr"), New System.Data.Common.DataColumnMapping("LongDescr", "LongDescr"), New System.Data.Common.DataColumnMapping("ArticleDate", "ArticleDate"), New System.Data.Common.DataColumnMapping("ArticleType", "ArticleType"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daArticles.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ArticleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ArticleDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ArticleType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ShortDescr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescr", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ShortDescr", System.Data.SqlDbType.NVarChar, 254, "ShortDescr"), New System.Data.SqlClient.SqlParameter("@LongDescr", System.Data.SqlDbType.VarChar, 2147483647, "LongDescr"), New System.Data.SqlClient.SqlParameter("@ArticleDate", System.Data.SqlDbType.DateTime, 8, "ArticleDate"), New System.Data.SqlClient.SqlParameter("@ArticleType", System.Data.SqlDbType.NVarChar, 50, "ArticleType"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ArticleID, ShortDescr, LongDescr, ArticleDate, ArticleType, DateCreated, DateChanged FROM NewsArticles"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ShortDescr", System.Data.SqlDbType.NVarChar, 254, "ShortDescr"), New System.Data.SqlClient.SqlParameter("@LongDescr", System.Data.SqlDbType.VarChar, 2147483647, "LongDescr"), New System.Data.SqlClient.SqlParameter("@ArticleDate", System.Data.SqlDbType.DateTime, 8, "ArticleDate"), New System.Data.SqlClient.SqlParameter("@ArticleType", System.Data.SqlDbType.NVarChar, 50, "ArticleType"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_ArticleID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ArticleDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleDate", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ArticleType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ArticleType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ShortDescr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ArticleID", System.Data.SqlDbType.Int, 4, "ArticleID")})
        '
        'dgArticles
        '
        Me.dgArticles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArticles.Columns.Add(Me.colArticleID)
        Me.dgArticles.Columns.Add(Me.colShortDescr)
        Me.dgArticles.Columns.Add(Me.colLongDescr)
        Me.dgArticles.Columns.Add(Me.colArticleDate)
        Me.dgArticles.Columns.Add(Me.colArticleType)
        Me.dgArticles.Columns.Add(Me.colStartDate)
        Me.dgArticles.Columns.Add(Me.colEndDate)
        Me.dgArticles.Columns.Add(Me.colDateCreated)
        Me.dgArticles.Columns.Add(Me.colDateChanged)
        Me.dgArticles.Columns.Add(Me.colHeadline)
        Me.dgArticles.DataMember = "NewsArticles"
        Me.dgArticles.DataRowTemplate = Me.dataRowTemplate1
        Me.dgArticles.DataSource = Me.DsArticles1
        Me.dgArticles.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgArticles.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgArticles.Location = New System.Drawing.Point(16, 128)
        Me.dgArticles.Name = "dgArticles"
        Me.dgArticles.ReadOnly = True
        Me.dgArticles.Size = New System.Drawing.Size(632, 376)
        Me.dgArticles.SortedColumns.AddRange(New Xceed.Grid.Column() {Me.colShortDescr})
        Me.dgArticles.TabIndex = 27
        '
        'colArticleID
        '
        Me.colArticleID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colArticleID.Title = "Article ID"
        Me.colArticleID.VisibleIndex = 3
        Me.colArticleID.Initialize("ArticleID")
        '
        'colShortDescr
        '
        Me.colShortDescr.SortDirection = Xceed.Grid.SortDirection.Ascending
        Me.colShortDescr.Title = "Short Description"
        Me.colShortDescr.VisibleIndex = 0
        Me.colShortDescr.Width = 251
        Me.colShortDescr.Initialize("ShortDescr")
        '
        'colLongDescr
        '
        Me.colLongDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLongDescr.Title = "Long Description"
        Me.colLongDescr.VisibleIndex = 9
        Me.colLongDescr.Width = 343
        Me.colLongDescr.Initialize("LongDescr")
        '
        'colArticleDate
        '
        Me.colArticleDate.FormatSpecifier = "d"
        Me.colArticleDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colArticleDate.Title = "Article Date"
        Me.colArticleDate.VisibleIndex = 1
        Me.colArticleDate.Width = 147
        Me.colArticleDate.Initialize("ArticleDate")
        '
        'colArticleType
        '
        Me.colArticleType.SortDirection = Xceed.Grid.SortDirection.None
        Me.colArticleType.Title = "Article Type"
        Me.colArticleType.VisibleIndex = 2
        Me.colArticleType.Width = 204
        Me.colArticleType.Initialize("ArticleType")
        '
        'colStartDate
        '
        Me.colStartDate.FormatSpecifier = "d"
        Me.colStartDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colStartDate.Title = "Start Date"
        Me.colStartDate.VisibleIndex = 4
        Me.colStartDate.Initialize("StartDate")
        '
        'colEndDate
        '
        Me.colEndDate.FormatSpecifier = "d"
        Me.colEndDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEndDate.Title = "End Date"
        Me.colEndDate.VisibleIndex = 5
        Me.colEndDate.Initialize("EndDate")
        '
        'colDateCreated
        '
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 6
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 7
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colHeadline
        '
        Me.colHeadline.SortDirection = Xceed.Grid.SortDirection.None
        Me.colHeadline.Title = "Headline"
        Me.colHeadline.VisibleIndex = 8
        Me.colHeadline.Initialize("Headline")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ArticleID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ShortDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LongDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ArticleDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ArticleType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1StartDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EndDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Headline)
        Me.celldataRowTemplate1ArticleID.Initialize("ArticleID")
        Me.celldataRowTemplate1ShortDescr.Initialize("ShortDescr")
        Me.celldataRowTemplate1LongDescr.Initialize("LongDescr")
        Me.celldataRowTemplate1ArticleDate.Initialize("ArticleDate")
        Me.celldataRowTemplate1ArticleType.Initialize("ArticleType")
        Me.celldataRowTemplate1StartDate.Initialize("StartDate")
        Me.celldataRowTemplate1EndDate.Initialize("EndDate")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1Headline.Initialize("Headline")
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ArticleID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ShortDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LongDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ArticleDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ArticleType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1StartDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EndDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Headline)
        Me.cellColumnManagerRow1ArticleID.Initialize("ArticleID")
        Me.cellColumnManagerRow1ShortDescr.Initialize("ShortDescr")
        Me.cellColumnManagerRow1LongDescr.Initialize("LongDescr")
        Me.cellColumnManagerRow1ArticleDate.Initialize("ArticleDate")
        Me.cellColumnManagerRow1ArticleType.Initialize("ArticleType")
        Me.cellColumnManagerRow1StartDate.Initialize("StartDate")
        Me.cellColumnManagerRow1EndDate.Initialize("EndDate")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1Headline.Initialize("Headline")
        '
        'frmArticlesBrowser
        '
        Me.AcceptButton = Me.cmdPreview
        Me.ClientSize = New System.Drawing.Size(664, 514)
        Me.Controls.Add(Me.dgArticles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblKeyword)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdPreview)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmArticlesBrowser"
        Me.Text = "Article Browser"
        CType(Me.DsArticles1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgArticles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
