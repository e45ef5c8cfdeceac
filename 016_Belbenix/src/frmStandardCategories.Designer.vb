<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStandardCategories
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgStandardCategories = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'dgStandardCategories
        '
        Me.dgStandardCategories.Location = New System.Drawing.Point(12, 12)
        Me.dgStandardCategories.Name = "dgStandardCategories"
        Me.dgStandardCategories.Size = New System.Drawing.Size(536, 400)
        Me.dgStandardCategories.TabIndex = 0
        Me.dgStandardCategories.ReadOnly = True
        Me.dgStandardCategories.AllowUserToAddRows = False
        Me.dgStandardCategories.AllowUserToDeleteRows = False
        Me.dgStandardCategories.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(473, 424)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmStandardCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(560, 460)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.dgStandardCategories)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmStandardCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Standard Categories"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgStandardCategories As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
