<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExactTarget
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
        Me.dg1 = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdGetlist = New System.Windows.Forms.Button()
        Me.dg2 = New Xceed.Grid.GridControl()
        Me.DataRow1 = New Xceed.Grid.DataRow()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cmdGetSubscribers = New System.Windows.Forms.Button()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg1
        '
        Me.dg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg1.DataRowTemplate = Me.dataRowTemplate1
        Me.dg1.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dg1.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dg1.Location = New System.Drawing.Point(3, 70)
        Me.dg1.Name = "dg1"
        Me.dg1.Size = New System.Drawing.Size(768, 112)
        Me.dg1.TabIndex = 0
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'cmdGetlist
        '
        Me.cmdGetlist.Location = New System.Drawing.Point(3, 41)
        Me.cmdGetlist.Name = "cmdGetlist"
        Me.cmdGetlist.Size = New System.Drawing.Size(214, 23)
        Me.cmdGetlist.TabIndex = 1
        Me.cmdGetlist.Text = "Get Exact Target Email Lists"
        Me.cmdGetlist.UseVisualStyleBackColor = True
        '
        'dg2
        '
        Me.dg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg2.DataRowTemplate = Me.DataRow1
        Me.dg2.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dg2.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dg2.Location = New System.Drawing.Point(3, 213)
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(768, 315)
        Me.dg2.TabIndex = 2
        '
        'GroupByRow2
        '
        Me.GroupByRow2.BackColor = System.Drawing.SystemColors.Control
        '
        'cmdGetSubscribers
        '
        Me.cmdGetSubscribers.Location = New System.Drawing.Point(3, 188)
        Me.cmdGetSubscribers.Name = "cmdGetSubscribers"
        Me.cmdGetSubscribers.Size = New System.Drawing.Size(214, 23)
        Me.cmdGetSubscribers.TabIndex = 3
        Me.cmdGetSubscribers.Text = "Get Subscribers"
        Me.cmdGetSubscribers.UseVisualStyleBackColor = True
        '
        'frmExactTarget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 562)
        Me.Controls.Add(Me.cmdGetSubscribers)
        Me.Controls.Add(Me.dg2)
        Me.Controls.Add(Me.cmdGetlist)
        Me.Controls.Add(Me.dg1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmExactTarget"
        Me.Text = "frmExactTarget"
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dg1 As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cmdGetlist As System.Windows.Forms.Button
    Friend WithEvents dg2 As Xceed.Grid.GridControl
    Friend WithEvents DataRow1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cmdGetSubscribers As System.Windows.Forms.Button
End Class
