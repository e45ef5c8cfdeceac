<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebControlPropeties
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
        Me.dgWebControlProperties = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.lblSample = New System.Windows.Forms.Label()
        CType(Me.dgWebControlProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgWebControlProperties
        '
        Me.dgWebControlProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgWebControlProperties.DataRowTemplate = Me.dataRowTemplate1
        Me.dgWebControlProperties.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgWebControlProperties.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgWebControlProperties.Location = New System.Drawing.Point(12, 53)
        Me.dgWebControlProperties.Name = "dgWebControlProperties"
        Me.dgWebControlProperties.ReadOnly = True
        Me.dgWebControlProperties.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgWebControlProperties.Size = New System.Drawing.Size(753, 544)
        Me.dgWebControlProperties.TabIndex = 0
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "WEB CONTROL PROPERTIES:"
        '
        'lblSample
        '
        Me.lblSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSample.AutoSize = True
        Me.lblSample.Location = New System.Drawing.Point(765, 35)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.Size = New System.Drawing.Size(0, 14)
        Me.lblSample.TabIndex = 2
        '
        'frmWebControlPropeties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 609)
        Me.Controls.Add(Me.lblSample)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgWebControlProperties)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebControlPropeties"
        Me.Text = "Web Control Properties"
        CType(Me.dgWebControlProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgWebControlProperties As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Label1 As Label
    Friend WithEvents ContextMenu1 As ContextMenu
    Friend WithEvents lblSample As System.Windows.Forms.Label
End Class
