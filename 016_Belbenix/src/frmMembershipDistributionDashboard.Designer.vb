<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMembershipDistributionDashboard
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
        Dim ChartArea1 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title()
        Dim ChartArea2 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend2 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series2 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Series3 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Me.chartMembershipDistribution = New Dundas.Charting.WinControl.Chart()
        Me.chartJoinsDrops = New Dundas.Charting.WinControl.Chart()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblDuesCurrent = New System.Windows.Forms.Label()
        Me.lblDues30 = New System.Windows.Forms.Label()
        Me.lblDues60 = New System.Windows.Forms.Label()
        Me.lblDues90 = New System.Windows.Forms.Label()
        Me.lblDues120 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNonDuesUpcoming60 = New System.Windows.Forms.Label()
        Me.lblNonDuesUpcoming30 = New System.Windows.Forms.Label()
        Me.lblNonDuesUpcoming14 = New System.Windows.Forms.Label()
        Me.lblNonDuesUpcoming7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDuesUpcoming60 = New System.Windows.Forms.Label()
        Me.lblDuesUpcoming30 = New System.Windows.Forms.Label()
        Me.lblDuesUpcoming14 = New System.Windows.Forms.Label()
        Me.lblDuesUpcoming7 = New System.Windows.Forms.Label()
        Me.lblTotalActiveBillings = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotalActiveNonDuesBillings = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNonDues120 = New System.Windows.Forms.Label()
        Me.lblNonDues90 = New System.Windows.Forms.Label()
        Me.lblNonDues60 = New System.Windows.Forms.Label()
        Me.lblNonDues30 = New System.Windows.Forms.Label()
        Me.lblNonDuesCurrent = New System.Windows.Forms.Label()
        Me.lblAvergaeAnnualBillingAmount = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotalActiveDuesBillings = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblTotalMembers = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        CType(Me.chartMembershipDistribution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartJoinsDrops, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chartMembershipDistribution
        '
        Me.chartMembershipDistribution.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.chartMembershipDistribution.BackColor = System.Drawing.SystemColors.Window
        Me.chartMembershipDistribution.BorderLineColor = System.Drawing.Color.Black
        Me.chartMembershipDistribution.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.chartMembershipDistribution.BorderSkin.FrameBackColor = System.Drawing.Color.Black
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightSteelBlue
        ChartArea1.AxisX.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dash
        ChartArea1.AxisX2.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.LightSteelBlue
        ChartArea1.AxisY.MajorGrid.LineStyle = Dundas.Charting.WinControl.ChartDashStyle.Dash
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.BorderColor = System.Drawing.Color.Transparent
        ChartArea1.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea1.Name = "Default"
        Me.chartMembershipDistribution.ChartAreas.Add(ChartArea1)
        Legend1.AutoFitText = False
        Legend1.BackColor = System.Drawing.Color.Lavender
        Legend1.BorderColor = System.Drawing.Color.Gray
        Legend1.Name = "Default"
        Legend1.ShadowOffset = 2
        Me.chartMembershipDistribution.Legends.Add(Legend1)
        Me.chartMembershipDistribution.Location = New System.Drawing.Point(4, 26)
        Me.chartMembershipDistribution.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chartMembershipDistribution.Name = "chartMembershipDistribution"
        Me.chartMembershipDistribution.Palette = Dundas.Charting.WinControl.ChartColorPalette.Pastel
        Series1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series1.ChartType = "Pie"
        Series1.CustomAttributes = "PieLabelStyle=Outside, FunnelPointGap=3"
        Series1.Name = "Default"
        Series1.ShadowOffset = 2
        Series1.ShowLabelAsValue = True
        Series1.SmartLabels.Enabled = True
        Me.chartMembershipDistribution.Series.Add(Series1)
        Me.chartMembershipDistribution.Size = New System.Drawing.Size(319, 227)
        Me.chartMembershipDistribution.TabIndex = 0
        Me.chartMembershipDistribution.Text = "Chart1"
        Title1.Name = "Title1"
        Me.chartMembershipDistribution.Titles.Add(Title1)
        Me.chartMembershipDistribution.UI.Toolbar.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chartMembershipDistribution.UI.Toolbar.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        '
        'chartJoinsDrops
        '
        Me.chartJoinsDrops.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.chartJoinsDrops.BorderLineColor = System.Drawing.Color.Black
        Me.chartJoinsDrops.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.chartJoinsDrops.BorderSkin.FrameBackColor = System.Drawing.Color.Black
        Me.chartJoinsDrops.BorderSkin.PageColor = System.Drawing.Color.AliceBlue
        ChartArea2.Area3DStyle.Enable3D = True
        ChartArea2.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea2.AxisX.IntervalAutoMode = Dundas.Charting.WinControl.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.LabelsAutoFit = False
        ChartArea2.AxisX.LabelStyle.Interval = 1.0R
        ChartArea2.AxisX.LabelStyle.IntervalOffset = 0.0R
        ChartArea2.AxisX.LabelStyle.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX.LabelStyle.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorGrid.Enabled = False
        ChartArea2.AxisX.MajorGrid.Interval = 0.0R
        ChartArea2.AxisX.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisX.MajorGrid.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorGrid.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorTickMark.Interval = 0.0R
        ChartArea2.AxisX.MajorTickMark.IntervalOffset = 0.0R
        ChartArea2.AxisX.MajorTickMark.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorTickMark.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.LabelStyle.Interval = 0.0R
        ChartArea2.AxisX2.LabelStyle.IntervalOffset = 0.0R
        ChartArea2.AxisX2.LabelStyle.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.LabelStyle.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.MajorGrid.Interval = 0.0R
        ChartArea2.AxisX2.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisX2.MajorGrid.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.MajorGrid.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.MajorTickMark.Interval = 0.0R
        ChartArea2.AxisX2.MajorTickMark.IntervalOffset = 0.0R
        ChartArea2.AxisX2.MajorTickMark.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.MajorTickMark.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.LabelStyle.Interval = 0.0R
        ChartArea2.AxisY.LabelStyle.IntervalOffset = 0.0R
        ChartArea2.AxisY.LabelStyle.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.LabelStyle.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorGrid.Enabled = False
        ChartArea2.AxisY.MajorGrid.Interval = 0.0R
        ChartArea2.AxisY.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisY.MajorGrid.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorGrid.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorTickMark.Interval = 0.0R
        ChartArea2.AxisY.MajorTickMark.IntervalOffset = 0.0R
        ChartArea2.AxisY.MajorTickMark.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorTickMark.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.LabelStyle.Interval = 0.0R
        ChartArea2.AxisY2.LabelStyle.IntervalOffset = 0.0R
        ChartArea2.AxisY2.LabelStyle.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.LabelStyle.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.MajorGrid.Interval = 0.0R
        ChartArea2.AxisY2.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisY2.MajorGrid.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.MajorGrid.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.MajorTickMark.Interval = 0.0R
        ChartArea2.AxisY2.MajorTickMark.IntervalOffset = 0.0R
        ChartArea2.AxisY2.MajorTickMark.IntervalOffsetType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.AxisY2.MajorTickMark.IntervalType = Dundas.Charting.WinControl.DateTimeIntervalType.Auto
        ChartArea2.Name = "Default"
        Me.chartJoinsDrops.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Default"
        Me.chartJoinsDrops.Legends.Add(Legend2)
        Me.chartJoinsDrops.Location = New System.Drawing.Point(6, 24)
        Me.chartJoinsDrops.Name = "chartJoinsDrops"
        Me.chartJoinsDrops.Palette = Dundas.Charting.WinControl.ChartColorPalette.Pastel
        Series2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series2.Name = "Joins"
        Series2.ShadowOffset = 1
        Series2.ShowLabelAsValue = True
        Series2.SmartLabels.Enabled = True
        Series3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Series3.Name = "Drops"
        Series3.ShadowOffset = 1
        Series3.ShowLabelAsValue = True
        Series3.SmartLabels.Enabled = True
        Me.chartJoinsDrops.Series.Add(Series2)
        Me.chartJoinsDrops.Series.Add(Series3)
        Me.chartJoinsDrops.Size = New System.Drawing.Size(319, 227)
        Me.chartJoinsDrops.TabIndex = 0
        Me.chartJoinsDrops.Text = "Chart1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.lblDuesCurrent)
        Me.GroupBox3.Controls.Add(Me.lblDues30)
        Me.GroupBox3.Controls.Add(Me.lblDues60)
        Me.GroupBox3.Controls.Add(Me.lblDues90)
        Me.GroupBox3.Controls.Add(Me.lblDues120)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 102)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Past due dues invoices:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label25.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label25.Location = New System.Drawing.Point(8, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 14)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "120+ Days"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label22.Location = New System.Drawing.Point(8, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 14)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "0 to 30 Days"
        '
        'lblDuesCurrent
        '
        Me.lblDuesCurrent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDuesCurrent.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuesCurrent.Location = New System.Drawing.Point(224, 18)
        Me.lblDuesCurrent.Name = "lblDuesCurrent"
        Me.lblDuesCurrent.Size = New System.Drawing.Size(148, 14)
        Me.lblDuesCurrent.TabIndex = 5
        Me.lblDuesCurrent.Text = "0"
        Me.lblDuesCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDues30
        '
        Me.lblDues30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDues30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDues30.Location = New System.Drawing.Point(224, 32)
        Me.lblDues30.Name = "lblDues30"
        Me.lblDues30.Size = New System.Drawing.Size(148, 14)
        Me.lblDues30.TabIndex = 7
        Me.lblDues30.Text = "0"
        Me.lblDues30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDues60
        '
        Me.lblDues60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDues60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDues60.Location = New System.Drawing.Point(224, 46)
        Me.lblDues60.Name = "lblDues60"
        Me.lblDues60.Size = New System.Drawing.Size(148, 14)
        Me.lblDues60.TabIndex = 9
        Me.lblDues60.Text = "0"
        Me.lblDues60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDues90
        '
        Me.lblDues90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDues90.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDues90.Location = New System.Drawing.Point(224, 60)
        Me.lblDues90.Name = "lblDues90"
        Me.lblDues90.Size = New System.Drawing.Size(148, 14)
        Me.lblDues90.TabIndex = 11
        Me.lblDues90.Text = "0"
        Me.lblDues90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDues120
        '
        Me.lblDues120.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDues120.Location = New System.Drawing.Point(224, 74)
        Me.lblDues120.Name = "lblDues120"
        Me.lblDues120.Size = New System.Drawing.Size(148, 14)
        Me.lblDues120.TabIndex = 13
        Me.lblDues120.Text = "0"
        Me.lblDues120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label21.Location = New System.Drawing.Point(8, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 14)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "31 to 60 Days"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 123)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(210, 14)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Membership Dues - 120+ days"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label20.Location = New System.Drawing.Point(8, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 14)
        Me.Label20.TabIndex = 26
        Me.Label20.Text = "61 to 90 Days"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(8, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 14)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "91 to 120 Days"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lblNonDuesUpcoming60)
        Me.GroupBox2.Controls.Add(Me.lblNonDuesUpcoming30)
        Me.GroupBox2.Controls.Add(Me.lblNonDuesUpcoming14)
        Me.GroupBox2.Controls.Add(Me.lblNonDuesUpcoming7)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 448)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 98)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Non-dues invoices coming due in the next:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label10.Location = New System.Drawing.Point(8, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 14)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "60 Days"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label12.Location = New System.Drawing.Point(8, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 14)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "30 Days"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(8, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 14)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "14 Days"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label15.Location = New System.Drawing.Point(8, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 14)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "7 Days"
        '
        'lblNonDuesUpcoming60
        '
        Me.lblNonDuesUpcoming60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDuesUpcoming60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDuesUpcoming60.Location = New System.Drawing.Point(224, 63)
        Me.lblNonDuesUpcoming60.Name = "lblNonDuesUpcoming60"
        Me.lblNonDuesUpcoming60.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDuesUpcoming60.TabIndex = 31
        Me.lblNonDuesUpcoming60.Text = "0"
        Me.lblNonDuesUpcoming60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDuesUpcoming30
        '
        Me.lblNonDuesUpcoming30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDuesUpcoming30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDuesUpcoming30.Location = New System.Drawing.Point(224, 47)
        Me.lblNonDuesUpcoming30.Name = "lblNonDuesUpcoming30"
        Me.lblNonDuesUpcoming30.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDuesUpcoming30.TabIndex = 30
        Me.lblNonDuesUpcoming30.Text = "0"
        Me.lblNonDuesUpcoming30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDuesUpcoming14
        '
        Me.lblNonDuesUpcoming14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDuesUpcoming14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDuesUpcoming14.Location = New System.Drawing.Point(224, 33)
        Me.lblNonDuesUpcoming14.Name = "lblNonDuesUpcoming14"
        Me.lblNonDuesUpcoming14.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDuesUpcoming14.TabIndex = 29
        Me.lblNonDuesUpcoming14.Text = "0"
        Me.lblNonDuesUpcoming14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDuesUpcoming7
        '
        Me.lblNonDuesUpcoming7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDuesUpcoming7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDuesUpcoming7.Location = New System.Drawing.Point(224, 19)
        Me.lblNonDuesUpcoming7.Name = "lblNonDuesUpcoming7"
        Me.lblNonDuesUpcoming7.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDuesUpcoming7.TabIndex = 28
        Me.lblNonDuesUpcoming7.Text = "0"
        Me.lblNonDuesUpcoming7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblDuesUpcoming60)
        Me.GroupBox1.Controls.Add(Me.lblDuesUpcoming30)
        Me.GroupBox1.Controls.Add(Me.lblDuesUpcoming14)
        Me.GroupBox1.Controls.Add(Me.lblDuesUpcoming7)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(383, 90)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dues invoices coming due in the next:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(6, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "60 Days"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(6, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 14)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "30 Days"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.Location = New System.Drawing.Point(6, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 14)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "14 Days"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.Location = New System.Drawing.Point(6, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 14)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "7 Days"
        '
        'lblDuesUpcoming60
        '
        Me.lblDuesUpcoming60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDuesUpcoming60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuesUpcoming60.Location = New System.Drawing.Point(222, 60)
        Me.lblDuesUpcoming60.Name = "lblDuesUpcoming60"
        Me.lblDuesUpcoming60.Size = New System.Drawing.Size(148, 14)
        Me.lblDuesUpcoming60.TabIndex = 31
        Me.lblDuesUpcoming60.Text = "0"
        Me.lblDuesUpcoming60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDuesUpcoming30
        '
        Me.lblDuesUpcoming30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDuesUpcoming30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuesUpcoming30.Location = New System.Drawing.Point(222, 46)
        Me.lblDuesUpcoming30.Name = "lblDuesUpcoming30"
        Me.lblDuesUpcoming30.Size = New System.Drawing.Size(148, 14)
        Me.lblDuesUpcoming30.TabIndex = 30
        Me.lblDuesUpcoming30.Text = "0"
        Me.lblDuesUpcoming30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDuesUpcoming14
        '
        Me.lblDuesUpcoming14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDuesUpcoming14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuesUpcoming14.Location = New System.Drawing.Point(222, 32)
        Me.lblDuesUpcoming14.Name = "lblDuesUpcoming14"
        Me.lblDuesUpcoming14.Size = New System.Drawing.Size(148, 14)
        Me.lblDuesUpcoming14.TabIndex = 29
        Me.lblDuesUpcoming14.Text = "0"
        Me.lblDuesUpcoming14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDuesUpcoming7
        '
        Me.lblDuesUpcoming7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDuesUpcoming7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuesUpcoming7.Location = New System.Drawing.Point(222, 18)
        Me.lblDuesUpcoming7.Name = "lblDuesUpcoming7"
        Me.lblDuesUpcoming7.Size = New System.Drawing.Size(148, 14)
        Me.lblDuesUpcoming7.TabIndex = 28
        Me.lblDuesUpcoming7.Text = "0"
        Me.lblDuesUpcoming7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalActiveBillings
        '
        Me.lblTotalActiveBillings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalActiveBillings.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalActiveBillings.Location = New System.Drawing.Point(224, 46)
        Me.lblTotalActiveBillings.Name = "lblTotalActiveBillings"
        Me.lblTotalActiveBillings.Size = New System.Drawing.Size(148, 14)
        Me.lblTotalActiveBillings.TabIndex = 32
        Me.lblTotalActiveBillings.Text = "0"
        Me.lblTotalActiveBillings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 14)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Total Active Billings:"
        '
        'lblTotalActiveNonDuesBillings
        '
        Me.lblTotalActiveNonDuesBillings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalActiveNonDuesBillings.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalActiveNonDuesBillings.Location = New System.Drawing.Point(224, 32)
        Me.lblTotalActiveNonDuesBillings.Name = "lblTotalActiveNonDuesBillings"
        Me.lblTotalActiveNonDuesBillings.Size = New System.Drawing.Size(148, 14)
        Me.lblTotalActiveNonDuesBillings.TabIndex = 30
        Me.lblTotalActiveNonDuesBillings.Text = "0"
        Me.lblTotalActiveNonDuesBillings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(196, 14)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Total Active Non Dues Billings:"
        '
        'lblNonDues120
        '
        Me.lblNonDues120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDues120.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDues120.Location = New System.Drawing.Point(224, 74)
        Me.lblNonDues120.Name = "lblNonDues120"
        Me.lblNonDues120.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDues120.TabIndex = 23
        Me.lblNonDues120.Text = "0"
        Me.lblNonDues120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDues90
        '
        Me.lblNonDues90.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDues90.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDues90.Location = New System.Drawing.Point(224, 60)
        Me.lblNonDues90.Name = "lblNonDues90"
        Me.lblNonDues90.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDues90.TabIndex = 21
        Me.lblNonDues90.Text = "0"
        Me.lblNonDues90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDues60
        '
        Me.lblNonDues60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDues60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDues60.Location = New System.Drawing.Point(224, 46)
        Me.lblNonDues60.Name = "lblNonDues60"
        Me.lblNonDues60.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDues60.TabIndex = 19
        Me.lblNonDues60.Text = "0"
        Me.lblNonDues60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDues30
        '
        Me.lblNonDues30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDues30.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDues30.Location = New System.Drawing.Point(224, 32)
        Me.lblNonDues30.Name = "lblNonDues30"
        Me.lblNonDues30.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDues30.TabIndex = 17
        Me.lblNonDues30.Text = "0"
        Me.lblNonDues30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNonDuesCurrent
        '
        Me.lblNonDuesCurrent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNonDuesCurrent.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonDuesCurrent.Location = New System.Drawing.Point(224, 18)
        Me.lblNonDuesCurrent.Name = "lblNonDuesCurrent"
        Me.lblNonDuesCurrent.Size = New System.Drawing.Size(148, 14)
        Me.lblNonDuesCurrent.TabIndex = 15
        Me.lblNonDuesCurrent.Text = "0"
        Me.lblNonDuesCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvergaeAnnualBillingAmount
        '
        Me.lblAvergaeAnnualBillingAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAvergaeAnnualBillingAmount.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvergaeAnnualBillingAmount.Location = New System.Drawing.Point(224, 60)
        Me.lblAvergaeAnnualBillingAmount.Name = "lblAvergaeAnnualBillingAmount"
        Me.lblAvergaeAnnualBillingAmount.Size = New System.Drawing.Size(148, 14)
        Me.lblAvergaeAnnualBillingAmount.TabIndex = 3
        Me.lblAvergaeAnnualBillingAmount.Text = "0"
        Me.lblAvergaeAnnualBillingAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Average Annual Billing Amount:"
        '
        'lblTotalActiveDuesBillings
        '
        Me.lblTotalActiveDuesBillings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalActiveDuesBillings.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalActiveDuesBillings.Location = New System.Drawing.Point(224, 18)
        Me.lblTotalActiveDuesBillings.Name = "lblTotalActiveDuesBillings"
        Me.lblTotalActiveDuesBillings.Size = New System.Drawing.Size(148, 14)
        Me.lblTotalActiveDuesBillings.TabIndex = 1
        Me.lblTotalActiveDuesBillings.Text = "0"
        Me.lblTotalActiveDuesBillings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Total Active Dues Billings:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.lblNonDuesCurrent)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.lblNonDues30)
        Me.GroupBox4.Controls.Add(Me.lblNonDues60)
        Me.GroupBox4.Controls.Add(Me.lblNonDues90)
        Me.GroupBox4.Controls.Add(Me.lblNonDues120)
        Me.GroupBox4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 248)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(385, 98)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Past due non-dues invoices:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(8, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 14)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "120+ Days"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(8, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 14)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "0 to 30 Days"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Location = New System.Drawing.Point(8, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 14)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "31 to 60 Days"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(8, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 14)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "61 to 90 Days"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label18.Location = New System.Drawing.Point(8, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 14)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "91 to 120 Days"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.lblTotalActiveDuesBillings)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.lblTotalActiveBillings)
        Me.GroupBox5.Controls.Add(Me.lblTotalActiveNonDuesBillings)
        Me.GroupBox5.Controls.Add(Me.lblAvergaeAnnualBillingAmount)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(385, 86)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Active Billings:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 14)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Membership Distribution"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(151, 14)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "Joins/Drops (1 Year)"
        '
        'BackgroundWorker1
        '
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(626, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 41
        '
        'lblLoading
        '
        Me.lblLoading.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoading.AutoSize = True
        Me.lblLoading.Location = New System.Drawing.Point(498, 9)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(122, 14)
        Me.lblLoading.TabIndex = 40
        Me.lblLoading.Text = "Updating Values..."
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(19, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(213, 14)
        Me.lblTitle.TabIndex = 42
        Me.lblTitle.Text = "Executive Summary Dashboard"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(403, 34)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblTotalMembers)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label26)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chartMembershipDistribution)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label24)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chartJoinsDrops)
        Me.SplitContainer1.Size = New System.Drawing.Size(327, 512)
        Me.SplitContainer1.SplitterDistance = 256
        Me.SplitContainer1.TabIndex = 43
        '
        'lblTotalMembers
        '
        Me.lblTotalMembers.AutoSize = True
        Me.lblTotalMembers.BackColor = System.Drawing.Color.White
        Me.lblTotalMembers.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.lblTotalMembers.Location = New System.Drawing.Point(112, 33)
        Me.lblTotalMembers.Name = "lblTotalMembers"
        Me.lblTotalMembers.Size = New System.Drawing.Size(14, 13)
        Me.lblTotalMembers.TabIndex = 40
        Me.lblTotalMembers.Text = "0"
        Me.lblTotalMembers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(15, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Total Members:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMembershipDistributionDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 558)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblLoading)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmMembershipDistributionDashboard"
        Me.Text = "Executive Summary Dashboard"
        CType(Me.chartMembershipDistribution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartJoinsDrops, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chartMembershipDistribution As Dundas.Charting.WinControl.Chart
    Friend WithEvents chartJoinsDrops As Dundas.Charting.WinControl.Chart
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblNonDues120 As System.Windows.Forms.Label
    Friend WithEvents lblNonDues90 As System.Windows.Forms.Label
    Friend WithEvents lblNonDues60 As System.Windows.Forms.Label
    Friend WithEvents lblNonDues30 As System.Windows.Forms.Label
    Friend WithEvents lblNonDuesCurrent As System.Windows.Forms.Label
    Friend WithEvents lblDues120 As System.Windows.Forms.Label
    Friend WithEvents lblDues90 As System.Windows.Forms.Label
    Friend WithEvents lblDues60 As System.Windows.Forms.Label
    Friend WithEvents lblDues30 As System.Windows.Forms.Label
    Friend WithEvents lblDuesCurrent As System.Windows.Forms.Label
    Friend WithEvents lblAvergaeAnnualBillingAmount As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalActiveDuesBillings As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalActiveBillings As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotalActiveNonDuesBillings As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblDuesUpcoming60 As System.Windows.Forms.Label
    Friend WithEvents lblDuesUpcoming30 As System.Windows.Forms.Label
    Friend WithEvents lblDuesUpcoming14 As System.Windows.Forms.Label
    Friend WithEvents lblDuesUpcoming7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblNonDuesUpcoming60 As System.Windows.Forms.Label
    Friend WithEvents lblNonDuesUpcoming30 As System.Windows.Forms.Label
    Friend WithEvents lblNonDuesUpcoming14 As System.Windows.Forms.Label
    Friend WithEvents lblNonDuesUpcoming7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblTotalMembers As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label

End Class
