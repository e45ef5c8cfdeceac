<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMainTabManagementCompanySection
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
        Me.grpManagementCompany = New System.Windows.Forms.GroupBox()
        Me.chkOverride = New System.Windows.Forms.CheckBox()
        Me.lblNumberUnitsNonMemberValue = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMemberValue = New System.Windows.Forms.Label()
        Me.numTotalUnitsManaged = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalNumberUnitsManaged = New System.Windows.Forms.Label()
        Me.lblNumberUnitsNonMember = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMember = New System.Windows.Forms.Label()
        Me.grpManagementCompany.SuspendLayout()
        CType(Me.numTotalUnitsManaged, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpManagementCompany
        '
        Me.grpManagementCompany.Controls.Add(Me.chkOverride)
        Me.grpManagementCompany.Controls.Add(Me.lblNumberUnitsNonMemberValue)
        Me.grpManagementCompany.Controls.Add(Me.lblNumberUnitsMemberValue)
        Me.grpManagementCompany.Controls.Add(Me.numTotalUnitsManaged)
        Me.grpManagementCompany.Controls.Add(Me.lblTotalNumberUnitsManaged)
        Me.grpManagementCompany.Controls.Add(Me.lblNumberUnitsNonMember)
        Me.grpManagementCompany.Controls.Add(Me.lblNumberUnitsMember)
        Me.grpManagementCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpManagementCompany.Location = New System.Drawing.Point(0, 0)
        Me.grpManagementCompany.Name = "grpManagementCompany"
        Me.grpManagementCompany.Size = New System.Drawing.Size(750, 110)
        Me.grpManagementCompany.TabIndex = 0
        Me.grpManagementCompany.TabStop = False
        Me.grpManagementCompany.Text = "Management Company Info"
        '
        'chkOverride
        '
        Me.chkOverride.AutoSize = True
        Me.chkOverride.Location = New System.Drawing.Point(340, 74)
        Me.chkOverride.Name = "chkOverride"
        Me.chkOverride.Size = New System.Drawing.Size(66, 17)
        Me.chkOverride.TabIndex = 20
        Me.chkOverride.Text = "Override"
        Me.chkOverride.UseVisualStyleBackColor = True
        '
        'lblNumberUnitsNonMemberValue
        '
        Me.lblNumberUnitsNonMemberValue.AutoSize = True
        Me.lblNumberUnitsNonMemberValue.Location = New System.Drawing.Point(268, 47)
        Me.lblNumberUnitsNonMemberValue.Name = "lblNumberUnitsNonMemberValue"
        Me.lblNumberUnitsNonMemberValue.Size = New System.Drawing.Size(34, 13)
        Me.lblNumberUnitsNonMemberValue.TabIndex = 15
        Me.lblNumberUnitsNonMemberValue.Text = "Value"
        '
        'lblNumberUnitsMemberValue
        '
        Me.lblNumberUnitsMemberValue.AutoSize = True
        Me.lblNumberUnitsMemberValue.Location = New System.Drawing.Point(268, 21)
        Me.lblNumberUnitsMemberValue.Name = "lblNumberUnitsMemberValue"
        Me.lblNumberUnitsMemberValue.Size = New System.Drawing.Size(34, 13)
        Me.lblNumberUnitsMemberValue.TabIndex = 14
        Me.lblNumberUnitsMemberValue.Text = "Value"
        '
        'numTotalUnitsManaged
        '
        Me.numTotalUnitsManaged.Location = New System.Drawing.Point(268, 71)
        Me.numTotalUnitsManaged.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numTotalUnitsManaged.Name = "numTotalUnitsManaged"
        Me.numTotalUnitsManaged.ReadOnly = True
        Me.numTotalUnitsManaged.Size = New System.Drawing.Size(66, 20)
        Me.numTotalUnitsManaged.TabIndex = 13
        '
        'lblTotalNumberUnitsManaged
        '
        Me.lblTotalNumberUnitsManaged.AutoSize = True
        Me.lblTotalNumberUnitsManaged.Location = New System.Drawing.Point(101, 75)
        Me.lblTotalNumberUnitsManaged.Name = "lblTotalNumberUnitsManaged"
        Me.lblTotalNumberUnitsManaged.Size = New System.Drawing.Size(161, 13)
        Me.lblTotalNumberUnitsManaged.TabIndex = 9
        Me.lblTotalNumberUnitsManaged.Text = "Total Number of Units Managed:"
        '
        'lblNumberUnitsNonMember
        '
        Me.lblNumberUnitsNonMember.AutoSize = True
        Me.lblNumberUnitsNonMember.Location = New System.Drawing.Point(7, 47)
        Me.lblNumberUnitsNonMember.Name = "lblNumberUnitsNonMember"
        Me.lblNumberUnitsNonMember.Size = New System.Drawing.Size(255, 13)
        Me.lblNumberUnitsNonMember.TabIndex = 8
        Me.lblNumberUnitsNonMember.Text = "Number of Units for Related Non-Member Properties:"
        '
        'lblNumberUnitsMember
        '
        Me.lblNumberUnitsMember.AutoSize = True
        Me.lblNumberUnitsMember.Location = New System.Drawing.Point(30, 21)
        Me.lblNumberUnitsMember.Name = "lblNumberUnitsMember"
        Me.lblNumberUnitsMember.Size = New System.Drawing.Size(232, 13)
        Me.lblNumberUnitsMember.TabIndex = 7
        Me.lblNumberUnitsMember.Text = "Number of Units for Related Member Properties:"
        '
        'ucMainTabManagementCompanySection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpManagementCompany)
        Me.Name = "ucMainTabManagementCompanySection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.grpManagementCompany.ResumeLayout(False)
        Me.grpManagementCompany.PerformLayout()
        CType(Me.numTotalUnitsManaged, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpManagementCompany As System.Windows.Forms.GroupBox
    Friend WithEvents numTotalUnitsManaged As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTotalNumberUnitsManaged As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsNonMember As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsMember As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsNonMemberValue As System.Windows.Forms.Label
    Friend WithEvents lblNumberUnitsMemberValue As System.Windows.Forms.Label
    Friend WithEvents chkOverride As System.Windows.Forms.CheckBox

End Class
