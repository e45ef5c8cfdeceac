<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSupplierProfileType
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.chkNationalSupplierCouncil = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkNationalSupplierCouncil
        '
        Me.chkNationalSupplierCouncil.AutoSize = True
        Me.chkNationalSupplierCouncil.Enabled = False
        Me.chkNationalSupplierCouncil.Location = New System.Drawing.Point(21, 21)
        Me.chkNationalSupplierCouncil.Name = "chkNationalSupplierCouncil"
        Me.chkNationalSupplierCouncil.Size = New System.Drawing.Size(144, 17)
        Me.chkNationalSupplierCouncil.TabIndex = 0
        Me.chkNationalSupplierCouncil.Text = "National Supplier Council"
        Me.chkNationalSupplierCouncil.UseVisualStyleBackColor = True
        '
        'ucSupplierProfileType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkNationalSupplierCouncil)
        Me.Name = "ucSupplierProfileType"
        Me.Size = New System.Drawing.Size(577, 144)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkNationalSupplierCouncil As System.Windows.Forms.CheckBox

End Class
