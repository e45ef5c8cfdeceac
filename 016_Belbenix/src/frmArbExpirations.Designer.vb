<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArbExpirations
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
        Me.dgArbExpirations = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkExport = New System.Windows.Forms.LinkLabel()
        CType(Me.dgArbExpirations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgArbExpirations
        '
        Me.dgArbExpirations.AllowUserToAddRows = False
        Me.dgArbExpirations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgArbExpirations.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgArbExpirations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgArbExpirations.Location = New System.Drawing.Point(12, 40)
        Me.dgArbExpirations.Name = "dgArbExpirations"
        Me.dgArbExpirations.RowTemplate.Height = 24
        Me.dgArbExpirations.Size = New System.Drawing.Size(478, 382)
        Me.dgArbExpirations.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Arb Expirations"
        '
        'lnkExport
        '
        Me.lnkExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkExport.AutoSize = True
        Me.lnkExport.Location = New System.Drawing.Point(405, 17)
        Me.lnkExport.Name = "lnkExport"
        Me.lnkExport.Size = New System.Drawing.Size(85, 17)
        Me.lnkExport.TabIndex = 2
        Me.lnkExport.TabStop = True
        Me.lnkExport.Text = "Excel Export"
        '
        'frmArbExpirations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(502, 434)
        Me.Controls.Add(Me.lnkExport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgArbExpirations)
        Me.Name = "frmArbExpirations"
        Me.Text = "Arb Expirations"
        CType(Me.dgArbExpirations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgArbExpirations As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents lnkExport As LinkLabel
End Class
