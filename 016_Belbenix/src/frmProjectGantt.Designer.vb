<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectGantt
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
        Dim ChartArea6 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea()
        Dim Legend4 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend()
        Dim Series79 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Series80 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series()
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title()
        Me.chartProjectTasksGantt = New Dundas.Charting.WinControl.Chart()
        Me.ddProject = New System.Windows.Forms.ComboBox()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        CType(Me.chartProjectTasksGantt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chartProjectTasksGantt
        '
        Me.chartProjectTasksGantt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chartProjectTasksGantt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chartProjectTasksGantt.BackGradientEndColor = System.Drawing.Color.White
        Me.chartProjectTasksGantt.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.chartProjectTasksGantt.BorderLineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.chartProjectTasksGantt.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.chartProjectTasksGantt.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.chartProjectTasksGantt.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.chartProjectTasksGantt.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.chartProjectTasksGantt.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea6.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea6.AxisX.Interval = 1.0R
        ChartArea6.AxisX.IntervalAutoMode = Dundas.Charting.WinControl.IntervalAutoMode.VariableCount
        ChartArea6.AxisX.LabelsAutoFit = False
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisX.MinorGrid.Disabled = False
        ChartArea6.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisX.MinorTickMark.Disabled = False
        ChartArea6.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisX2.MinorGrid.Disabled = False
        ChartArea6.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisY.Interlaced = True
        ChartArea6.AxisY.LabelStyle.Format = "d"
        ChartArea6.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisY.MinorTickMark.Disabled = False
        ChartArea6.AxisY.StartFromZero = False
        ChartArea6.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea6.BackColor = System.Drawing.Color.White
        ChartArea6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        ChartArea6.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea6.Name = "Default"
        ChartArea6.ShadowOffset = 2
        Me.chartProjectTasksGantt.ChartAreas.Add(ChartArea6)
        Legend4.BackColor = System.Drawing.Color.White
        Legend4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Legend4.Name = "Default"
        Legend4.ShadowOffset = 2
        Me.chartProjectTasksGantt.Legends.Add(Legend4)
        Me.chartProjectTasksGantt.Location = New System.Drawing.Point(12, 61)
        Me.chartProjectTasksGantt.Name = "chartProjectTasksGantt"
        Me.chartProjectTasksGantt.Palette = Dundas.Charting.WinControl.ChartColorPalette.BrightPastel4
        Series79.ChartType = "Gantt"
        Series79.Name = "Project"
        Series79.YValuesPerPoint = 2
        Series80.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series80.ChartType = "Gantt"
        Series80.CustomAttributes = "PointWidth=0.2"
        Series80.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series80.Name = "Task"
        Series80.ShadowOffset = 2
        Series80.ShowLabelAsValue = True
        Series80.YValuesPerPoint = 2
        Series80.YValueType = Dundas.Charting.WinControl.ChartValueTypes.DateTime
        Me.chartProjectTasksGantt.Series.Add(Series79)
        Me.chartProjectTasksGantt.Series.Add(Series80)
        Me.chartProjectTasksGantt.Size = New System.Drawing.Size(747, 539)
        Me.chartProjectTasksGantt.TabIndex = 0
        Me.chartProjectTasksGantt.Text = "Chart1"
        Title1.Name = "Title1"
        Me.chartProjectTasksGantt.Titles.Add(Title1)
        Me.chartProjectTasksGantt.UI.Toolbar.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.chartProjectTasksGantt.UI.Toolbar.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chartProjectTasksGantt.UI.Toolbar.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        '
        'ddProject
        '
        Me.ddProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddProject.FormattingEnabled = True
        Me.ddProject.Location = New System.Drawing.Point(12, 24)
        Me.ddProject.Name = "ddProject"
        Me.ddProject.Size = New System.Drawing.Size(668, 22)
        Me.ddProject.TabIndex = 1
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(686, 22)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(75, 23)
        Me.cmdRefresh.TabIndex = 2
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'frmProjectGantt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 612)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.ddProject)
        Me.Controls.Add(Me.chartProjectTasksGantt)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmProjectGantt"
        Me.Text = "Project Tasks Summary"
        CType(Me.chartProjectTasksGantt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chartProjectTasksGantt As Dundas.Charting.WinControl.Chart
    Friend WithEvents ddProject As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
End Class
