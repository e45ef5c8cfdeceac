<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMainTabSuppliersSection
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
        Me.grpSupplier = New System.Windows.Forms.GroupBox()
        Me.chkNationalSupplierCouncil = New System.Windows.Forms.CheckBox()
        Me.grpSupplier.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSupplier
        '
        Me.grpSupplier.Controls.Add(Me.chkNationalSupplierCouncil)
        Me.grpSupplier.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSupplier.Location = New System.Drawing.Point(0, 0)
        Me.grpSupplier.Name = "grpSupplier"
        Me.grpSupplier.Size = New System.Drawing.Size(750, 110)
        Me.grpSupplier.TabIndex = 0
        Me.grpSupplier.TabStop = False
        Me.grpSupplier.Text = "Supplier Info"
        '
        'chkNationalSupplierCouncil
        '
        Me.chkNationalSupplierCouncil.AutoSize = True
        Me.chkNationalSupplierCouncil.Enabled = False
        Me.chkNationalSupplierCouncil.Location = New System.Drawing.Point(21, 28)
        Me.chkNationalSupplierCouncil.Name = "chkNationalSupplierCouncil"
        Me.chkNationalSupplierCouncil.Size = New System.Drawing.Size(144, 17)
        Me.chkNationalSupplierCouncil.TabIndex = 1
        Me.chkNationalSupplierCouncil.Text = "National Supplier Council"
        Me.chkNationalSupplierCouncil.UseVisualStyleBackColor = True
        '
        'ucMainTabSuppliersSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpSupplier)
        Me.Name = "ucMainTabSuppliersSection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.grpSupplier.ResumeLayout(False)
        Me.grpSupplier.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpSupplier As System.Windows.Forms.GroupBox
    Friend WithEvents chkNationalSupplierCouncil As System.Windows.Forms.CheckBox
End Class
