<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReferralGauge
    Inherits Belbenix.WC_WindowsForm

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
        Dim ChartArea1 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim GaugeElement1 As Dundas.Gauges.WinControl.LinearGauge = New Dundas.Gauges.WinControl.LinearGauge()
        Dim LinearPointer1 As Dundas.Gauges.WinControl.LinearPointer = New Dundas.Gauges.WinControl.LinearPointer()
        Dim LinearScale1 As Dundas.Gauges.WinControl.LinearScale = New Dundas.Gauges.WinControl.LinearScale()
        Dim ValueElement1 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue()
        Me.chartReferrals = New Dundas.Charting.WinControl.Chart()
        Me.lblReferralSummaryTitle = New System.Windows.Forms.Label()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.gaugeLinear1 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.lblReferralsPerDay = New System.Windows.Forms.Label()
        Me.lblAverageReferrals = New System.Windows.Forms.Label()
        Me.lblMemberReferrals = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgCategorySearches = New Xceed.Grid.GridControl()
        Me.colCategory = New Xceed.Grid.DataBoundColumn()
        Me.colCount = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1Category = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Count = New Xceed.Grid.DataCell()
        Me.dsCategorySearches = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1Category = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Count = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GridControl1 = New Xceed.Grid.GridControl()
        Me.colKeyword = New Xceed.Grid.DataBoundColumn()
        Me.colCount1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2Keyword = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Count = New Xceed.Grid.DataCell()
        Me.dsKeywordSearches = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2Keyword = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Count = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GridControl2 = New Xceed.Grid.GridControl()
        Me.colEventName = New Xceed.Grid.DataBoundColumn()
        Me.colCount2 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3EventName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Count = New Xceed.Grid.DataCell()
        Me.dsEventsDisplayed = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3EventName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Count = New Xceed.Grid.ColumnManagerCell()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        CType(Me.chartReferrals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.gaugeLinear1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgCategorySearches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCategorySearches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsKeywordSearches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsEventsDisplayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chartReferrals
        '
        Me.chartReferrals.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chartReferrals.BackColor = System.Drawing.Color.Empty
        Me.chartReferrals.BorderLineColor = System.Drawing.Color.Black
        Me.chartReferrals.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.chartReferrals.BorderSkin.FrameBackColor = System.Drawing.Color.LightSkyBlue
        Me.chartReferrals.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.DodgerBlue
        Me.chartReferrals.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.chartReferrals.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.None
        ChartArea1.Area3DStyle.WallWidth = 6
        ChartArea1.Area3DStyle.XAngle = 50
        ChartArea1.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dot
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dot
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.DimGray
        ChartArea1.BorderColor = System.Drawing.Color.Empty
        ChartArea1.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea1.Name = "Default"
        Me.chartReferrals.ChartAreas.Add(ChartArea1)
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.BorderColor = System.Drawing.Color.Transparent
        Legend1.Name = "Default"
        Me.chartReferrals.Legends.Add(Legend1)
        Me.chartReferrals.Location = New System.Drawing.Point(6, 145)
        Me.chartReferrals.Name = "chartReferrals"
        Me.chartReferrals.Palette = Dundas.Charting.WinControl.ChartColorPalette.Pastel
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.ChartType = "Pie"
        Series1.Name = "Series1"
        Series1.ShadowOffset = 1
        Series1.ShowLabelAsValue = True
        Me.chartReferrals.Series.Add(Series1)
        Me.chartReferrals.Size = New System.Drawing.Size(627, 286)
        Me.chartReferrals.TabIndex = 1
        Me.chartReferrals.Text = "Chart1"
        Me.chartReferrals.UI.Toolbar.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chartReferrals.UI.Toolbar.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        '
        'lblReferralSummaryTitle
        '
        Me.lblReferralSummaryTitle.AutoSize = True
        Me.lblReferralSummaryTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferralSummaryTitle.Location = New System.Drawing.Point(9, 9)
        Me.lblReferralSummaryTitle.Name = "lblReferralSummaryTitle"
        Me.lblReferralSummaryTitle.Size = New System.Drawing.Size(128, 14)
        Me.lblReferralSummaryTitle.TabIndex = 2
        Me.lblReferralSummaryTitle.Text = "Referral Summary"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(12, 26)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(109, 22)
        Me.dteStartDate.TabIndex = 3
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteEndDate.Location = New System.Drawing.Point(155, 26)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(109, 22)
        Me.dteEndDate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "To"
        '
        'BackgroundWorker1
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Total Referrals:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Referrals Per Member:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Referrals Per Day:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 54)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(647, 461)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gaugeLinear1)
        Me.TabPage1.Controls.Add(Me.chartReferrals)
        Me.TabPage1.Controls.Add(Me.lblReferralsPerDay)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.lblAverageReferrals)
        Me.TabPage1.Controls.Add(Me.lblMemberReferrals)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(639, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Referrals"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'gaugeLinear1
        '
        Me.gaugeLinear1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gaugeLinear1.BackColor = System.Drawing.SystemColors.Window
        Me.gaugeLinear1.BackFrame.BackColor = System.Drawing.Color.Empty
        Me.gaugeLinear1.BackFrame.BackGradientEndColor = System.Drawing.Color.Empty
        Me.gaugeLinear1.BackFrame.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        Me.gaugeLinear1.BackFrame.FrameColor = System.Drawing.Color.Empty
        Me.gaugeLinear1.BackFrame.FrameGradientEndColor = System.Drawing.Color.Empty
        Me.gaugeLinear1.BackFrame.FrameGradientType = Dundas.Gauges.WinControl.GradientType.None
        Me.gaugeLinear1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.gaugeLinear1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.None
        GaugeElement1.BackFrame.BackColor = System.Drawing.Color.Transparent
        GaugeElement1.BackFrame.BackGradientEndColor = System.Drawing.Color.Transparent
        GaugeElement1.BackFrame.FrameColor = System.Drawing.Color.Transparent
        GaugeElement1.BackFrame.FrameGradientEndColor = System.Drawing.Color.Transparent
        GaugeElement1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        GaugeElement1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Edged
        GaugeElement1.Location.X = 0.0!
        GaugeElement1.Location.Y = 0.0!
        GaugeElement1.Name = "Default"
        GaugeElement1.Orientation = Dundas.Gauges.WinControl.GaugeOrientation.Auto
        LinearPointer1.Name = "Default"
        LinearPointer1.Placement = Dundas.Gauges.WinControl.Placement.Outside
        LinearPointer1.ThermometerBackColor = System.Drawing.Color.Empty
        LinearPointer1.ThermometerBackGradientEndColor = System.Drawing.Color.Empty
        LinearPointer1.Type = Dundas.Gauges.WinControl.LinearPointerType.Thermometer
        GaugeElement1.Pointers.Add(LinearPointer1)
        LinearScale1.Name = "Default"
        GaugeElement1.Scales.Add(LinearScale1)
        GaugeElement1.Size.Height = 100.0!
        GaugeElement1.Size.Width = 100.0!
        Me.gaugeLinear1.LinearGauges.Add(GaugeElement1)
        Me.gaugeLinear1.Location = New System.Drawing.Point(0, 27)
        Me.gaugeLinear1.Name = "gaugeLinear1"
        Me.gaugeLinear1.Size = New System.Drawing.Size(639, 55)
        Me.gaugeLinear1.TabIndex = 13
        ValueElement1.Name = "Default"
        Me.gaugeLinear1.Values.Add(ValueElement1)
        '
        'lblReferralsPerDay
        '
        Me.lblReferralsPerDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReferralsPerDay.Location = New System.Drawing.Point(490, 107)
        Me.lblReferralsPerDay.Name = "lblReferralsPerDay"
        Me.lblReferralsPerDay.Size = New System.Drawing.Size(143, 14)
        Me.lblReferralsPerDay.TabIndex = 16
        Me.lblReferralsPerDay.Text = "0"
        Me.lblReferralsPerDay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAverageReferrals
        '
        Me.lblAverageReferrals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAverageReferrals.Location = New System.Drawing.Point(490, 86)
        Me.lblAverageReferrals.Name = "lblAverageReferrals"
        Me.lblAverageReferrals.Size = New System.Drawing.Size(143, 14)
        Me.lblAverageReferrals.TabIndex = 15
        Me.lblAverageReferrals.Text = "0"
        Me.lblAverageReferrals.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMemberReferrals
        '
        Me.lblMemberReferrals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMemberReferrals.Location = New System.Drawing.Point(484, 12)
        Me.lblMemberReferrals.Name = "lblMemberReferrals"
        Me.lblMemberReferrals.Size = New System.Drawing.Size(143, 13)
        Me.lblMemberReferrals.TabIndex = 14
        Me.lblMemberReferrals.Text = "0"
        Me.lblMemberReferrals.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgCategorySearches)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(639, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Top 50 Business Category Searches"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgCategorySearches
        '
        Me.dgCategorySearches.Columns.Add(Me.colCategory)
        Me.dgCategorySearches.Columns.Add(Me.colCount)
        Me.dgCategorySearches.DataMember = "Table1"
        Me.dgCategorySearches.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCategorySearches.DataSource = Me.dsCategorySearches
        Me.dgCategorySearches.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCategorySearches.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCategorySearches.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCategorySearches.Location = New System.Drawing.Point(3, 3)
        Me.dgCategorySearches.Name = "dgCategorySearches"
        Me.dgCategorySearches.Size = New System.Drawing.Size(633, 428)
        Me.dgCategorySearches.TabIndex = 0
        '
        'colCategory
        '
        Me.colCategory.Title = "Category"
        Me.colCategory.VisibleIndex = 0
        Me.colCategory.Width = 473
        Me.colCategory.Initialize("Category")
        '
        'colCount
        '
        Me.colCount.Title = "Searches"
        Me.colCount.VisibleIndex = 1
        Me.colCount.Initialize("Count")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Category)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Count)
        '
        'celldataRowTemplate1Category
        '
        Me.celldataRowTemplate1Category.Initialize("Category")
        '
        'celldataRowTemplate1Count
        '
        Me.celldataRowTemplate1Count.Initialize("Count")
        '
        'dsCategorySearches
        '
        Me.dsCategorySearches.DataSetName = "NewDataSet"
        Me.dsCategorySearches.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Category"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Count"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Category)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Count)
        '
        'cellColumnManagerRow1Category
        '
        Me.cellColumnManagerRow1Category.Initialize("Category")
        '
        'cellColumnManagerRow1Count
        '
        Me.cellColumnManagerRow1Count.Initialize("Count")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GridControl1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(639, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Top 50 Keyword Searches"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GridControl1
        '
        Me.GridControl1.Columns.Add(Me.colKeyword)
        Me.GridControl1.Columns.Add(Me.colCount1)
        Me.GridControl1.DataMember = "Table1"
        Me.GridControl1.DataRowTemplate = Me.dataRowTemplate2
        Me.GridControl1.DataSource = Me.dsKeywordSearches
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.GridControl1.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(639, 434)
        Me.GridControl1.TabIndex = 0
        '
        'colKeyword
        '
        Me.colKeyword.Title = "Keyword"
        Me.colKeyword.VisibleIndex = 0
        Me.colKeyword.Width = 469
        Me.colKeyword.Initialize("Keyword")
        '
        'colCount1
        '
        Me.colCount1.Title = "Searches"
        Me.colCount1.VisibleIndex = 1
        Me.colCount1.Initialize("Count")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Keyword)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Count)
        '
        'celldataRowTemplate2Keyword
        '
        Me.celldataRowTemplate2Keyword.Initialize("Keyword")
        '
        'celldataRowTemplate2Count
        '
        Me.celldataRowTemplate2Count.Initialize("Count")
        '
        'dsKeywordSearches
        '
        Me.dsKeywordSearches.DataSetName = "NewDataSet"
        Me.dsKeywordSearches.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn3, Me.DataColumn4})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Keyword"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Count"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Keyword)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Count)
        '
        'cellColumnManagerRow2Keyword
        '
        Me.cellColumnManagerRow2Keyword.Initialize("Keyword")
        '
        'cellColumnManagerRow2Count
        '
        Me.cellColumnManagerRow2Count.Initialize("Count")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GridControl2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(639, 434)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Most Popular Events"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GridControl2
        '
        Me.GridControl2.Columns.Add(Me.colEventName)
        Me.GridControl2.Columns.Add(Me.colCount2)
        Me.GridControl2.DataMember = "Table1"
        Me.GridControl2.DataRowTemplate = Me.dataRowTemplate3
        Me.GridControl2.DataSource = Me.dsEventsDisplayed
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.GridControl2.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(639, 434)
        Me.GridControl2.TabIndex = 0
        '
        'colEventName
        '
        Me.colEventName.Title = "Event Name"
        Me.colEventName.VisibleIndex = 0
        Me.colEventName.Width = 457
        Me.colEventName.Initialize("EventName")
        '
        'colCount2
        '
        Me.colCount2.Title = "Web Views"
        Me.colCount2.VisibleIndex = 1
        Me.colCount2.Initialize("Count")
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3EventName)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Count)
        '
        'celldataRowTemplate3EventName
        '
        Me.celldataRowTemplate3EventName.Initialize("EventName")
        '
        'celldataRowTemplate3Count
        '
        Me.celldataRowTemplate3Count.Initialize("Count")
        '
        'dsEventsDisplayed
        '
        Me.dsEventsDisplayed.DataSetName = "NewDataSet"
        Me.dsEventsDisplayed.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn5, Me.DataColumn6})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "EventName"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Count"
        Me.DataColumn6.DataType = GetType(Integer)
        '
        'GroupByRow3
        '
        Me.GroupByRow3.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Count)
        '
        'cellColumnManagerRow3EventName
        '
        Me.cellColumnManagerRow3EventName.Initialize("EventName")
        '
        'cellColumnManagerRow3Count
        '
        Me.cellColumnManagerRow3Count.Initialize("Count")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblLoading
        '
        Me.lblLoading.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(431, 9)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(122, 14)
        Me.lblLoading.TabIndex = 13
        Me.lblLoading.Text = "Updating Values..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(559, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 14
        '
        'frmReferralGauge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 527)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblLoading)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.lblReferralSummaryTitle)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmReferralGauge"
        Me.Text = "Referral Summary"
        CType(Me.chartReferrals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.gaugeLinear1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgCategorySearches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCategorySearches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsKeywordSearches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsEventsDisplayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chartReferrals As Dundas.Charting.WinControl.Chart
    Friend WithEvents lblReferralSummaryTitle As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgCategorySearches As Xceed.Grid.GridControl
    Friend WithEvents colCategory As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCount As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1Category As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Count As Xceed.Grid.DataCell
    Friend WithEvents dsCategorySearches As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1Category As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Count As Xceed.Grid.ColumnManagerCell
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GridControl1 As Xceed.Grid.GridControl
    Friend WithEvents colKeyword As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCount1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2Keyword As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Count As Xceed.Grid.DataCell
    Friend WithEvents dsKeywordSearches As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow2Keyword As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Count As Xceed.Grid.ColumnManagerCell
    Friend WithEvents GridControl2 As Xceed.Grid.GridControl
    Friend WithEvents colEventName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCount2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate3 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate3EventName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Count As Xceed.Grid.DataCell
    Friend WithEvents dsEventsDisplayed As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents GroupByRow3 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow3 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow3EventName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3Count As Xceed.Grid.ColumnManagerCell
    Friend WithEvents gaugeLinear1 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents lblMemberReferrals As System.Windows.Forms.Label
    Friend WithEvents lblAverageReferrals As System.Windows.Forms.Label
    Friend WithEvents lblReferralsPerDay As System.Windows.Forms.Label
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
