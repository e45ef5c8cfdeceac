<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMainTabOwnersSection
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
        Me.grpOwner = New System.Windows.Forms.GroupBox()
        Me.chkOverride = New System.Windows.Forms.CheckBox()
        Me.lblNumberUnitsNonMemberValue = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMemberValue = New System.Windows.Forms.Label()
        Me.numTotalUnitsOwned = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalNumberUnitsOwned = New System.Windows.Forms.Label()
        Me.lblNumberUnitsNonMember = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMember = New System.Windows.Forms.Label()
        Me.grpOwner.SuspendLayout()
        CType(Me.numTotalUnitsOwned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOwner
        '
        Me.grpOwner.Controls.Add(Me.chkOverride)
        Me.grpOwner.Controls.Add(Me.lblNumberUnitsNonMemberValue)
        Me.grpOwner.Controls.Add(Me.lblNumberUnitsMemberValue)
        Me.grpOwner.Controls.Add(Me.numTotalUnitsOwned)
        Me.grpOwner.Controls.Add(Me.lblTotalNumberUnitsOwned)
        Me.grpOwner.Controls.Add(Me.lblNumberUnitsNonMember)
        Me.grpOwner.Controls.Add(Me.lblNumberUnitsMember)
        Me.grpOwner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpOwner.Location = New System.Drawing.Point(0, 0)
        Me.grpOwner.Name = "grpOwner"
        Me.grpOwner.Size = New System.Drawing.Size(750, 110)
        Me.grpOwner.TabIndex = 0
        Me.grpOwner.TabStop = False
        Me.grpOwner.Text = "Owner Info"
        '
        'chkOverride
        '
        Me.chkOverride.AutoSize = True
        Me.chkOverride.Location = New System.Drawing.Point(340, 74)
        Me.chkOverride.Name = "chkOverride"
        Me.chkOverride.Size = New System.Drawing.Size(66, 17)
        Me.chkOverride.TabIndex = 19
        Me.chkOverride.Text = "Override"
        Me.chkOverride.UseVisualStyleBackColor = True
        '
        'lblNumberUnitsNonMemberValue
        '
        Me.lblNumberUnitsNonMemberValue.AutoSize = True
        Me.lblNumberUnitsNonMemberValue.Location = New System.Drawing.Point(268, 47)
        Me.lblNumberUnitsNonMemberValue.Name = "lblNumberUnitsNonMemberValue"
        Me.lblNumberUnitsNonMemberValue.Size = New System.Drawing.Size(19, 13)
        Me.lblNumberUnitsNonMemberValue.TabIndex = 18
        Me.lblNumberUnitsNonMemberValue.Text = "10"
        '
        'lblNumberUnitsMemberValue
        '
        Me.lblNumberUnitsMemberValue.AutoSize = True
        Me.lblNumberUnitsMemberValue.Location = New System.Drawing.Point(268, 22)
        Me.lblNumberUnitsMemberValue.Name = "lblNumberUnitsMemberValue"
        Me.lblNumberUnitsMemberValue.Size = New System.Drawing.Size(13, 13)
        Me.lblNumberUnitsMemberValue.TabIndex = 17
        Me.lblNumberUnitsMemberValue.Text = "5"
        '
        'numTotalUnitsOwned
        '
        Me.numTotalUnitsOwned.Enabled = False
        Me.numTotalUnitsOwned.Location = New System.Drawing.Point(268, 71)
        Me.numTotalUnitsOwned.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numTotalUnitsOwned.Name = "numTotalUnitsOwned"
        Me.numTotalUnitsOwned.ReadOnly = True
        Me.numTotalUnitsOwned.Size = New System.Drawing.Size(66, 20)
        Me.numTotalUnitsOwned.TabIndex = 6
        Me.numTotalUnitsOwned.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lblTotalNumberUnitsOwned
        '
        Me.lblTotalNumberUnitsOwned.AutoSize = True
        Me.lblTotalNumberUnitsOwned.Location = New System.Drawing.Point(112, 75)
        Me.lblTotalNumberUnitsOwned.Name = "lblTotalNumberUnitsOwned"
        Me.lblTotalNumberUnitsOwned.Size = New System.Drawing.Size(150, 13)
        Me.lblTotalNumberUnitsOwned.TabIndex = 2
        Me.lblTotalNumberUnitsOwned.Text = "Total Number of Units Owned:"
        '
        'lblNumberUnitsNonMember
        '
        Me.lblNumberUnitsNonMember.AutoSize = True
        Me.lblNumberUnitsNonMember.Location = New System.Drawing.Point(7, 47)
        Me.lblNumberUnitsNonMember.Name = "lblNumberUnitsNonMember"
        Me.lblNumberUnitsNonMember.Size = New System.Drawing.Size(255, 13)
        Me.lblNumberUnitsNonMember.TabIndex = 1
        Me.lblNumberUnitsNonMember.Text = "Number of Units for Related Non-Member Properties:"
        '
        'lblNumberUnitsMember
        '
        Me.lblNumberUnitsMember.AutoSize = True
        Me.lblNumberUnitsMember.Location = New System.Drawing.Point(30, 22)
        Me.lblNumberUnitsMember.Name = "lblNumberUnitsMember"
        Me.lblNumberUnitsMember.Size = New System.Drawing.Size(232, 13)
        Me.lblNumberUnitsMember.TabIndex = 0
        Me.lblNumberUnitsMember.Text = "Number of Units for Related Member Properties:"
        '
        'ucMainTabOwnersSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpOwner)
        Me.Name = "ucMainTabOwnersSection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.grpOwner.ResumeLayout(False)
        Me.grpOwner.PerformLayout()
        CType(Me.numTotalUnitsOwned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpOwner As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalNumberUnitsOwned As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsNonMember As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsMember As System.Windows.Forms.Label
    Friend WithEvents numTotalUnitsOwned As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNumberUnitsNonMemberValue As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsMemberValue As System.Windows.Forms.Label
    Friend WithEvents chkOverride As System.Windows.Forms.CheckBox

End Class
