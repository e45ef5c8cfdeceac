<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOwnersProfileType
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numTotalUnitsOwned = New System.Windows.Forms.NumericUpDown()
        Me.lblTotalNumberUnitsOwned = New System.Windows.Forms.Label()
        Me.lblNumberUnitsNonMember = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMember = New System.Windows.Forms.Label()
        Me.ddlOwnerStatusType = New System.Windows.Forms.ComboBox()
        Me.lblOwnerStatus = New System.Windows.Forms.Label()
        Me.txtNAAID = New System.Windows.Forms.TextBox()
        Me.lblVELVETIXId = New System.Windows.Forms.Label()
        Me.lblNumberUnitsMemberValue = New System.Windows.Forms.Label()
        Me.lblNumberUnitsNonMemberValue = New System.Windows.Forms.Label()
        Me.chkOverride = New System.Windows.Forms.CheckBox()
        CType(Me.numTotalUnitsOwned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 1
        '
        'numTotalUnitsOwned
        '
        Me.numTotalUnitsOwned.Enabled = False
        Me.numTotalUnitsOwned.Location = New System.Drawing.Point(264, 58)
        Me.numTotalUnitsOwned.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numTotalUnitsOwned.Name = "numTotalUnitsOwned"
        Me.numTotalUnitsOwned.ReadOnly = True
        Me.numTotalUnitsOwned.Size = New System.Drawing.Size(66, 20)
        Me.numTotalUnitsOwned.TabIndex = 23
        '
        'lblTotalNumberUnitsOwned
        '
        Me.lblTotalNumberUnitsOwned.AutoSize = True
        Me.lblTotalNumberUnitsOwned.Location = New System.Drawing.Point(108, 62)
        Me.lblTotalNumberUnitsOwned.Name = "lblTotalNumberUnitsOwned"
        Me.lblTotalNumberUnitsOwned.Size = New System.Drawing.Size(150, 13)
        Me.lblTotalNumberUnitsOwned.TabIndex = 19
        Me.lblTotalNumberUnitsOwned.Text = "Total Number of Units Owned:"
        '
        'lblNumberUnitsNonMember
        '
        Me.lblNumberUnitsNonMember.AutoSize = True
        Me.lblNumberUnitsNonMember.Location = New System.Drawing.Point(3, 34)
        Me.lblNumberUnitsNonMember.Name = "lblNumberUnitsNonMember"
        Me.lblNumberUnitsNonMember.Size = New System.Drawing.Size(255, 13)
        Me.lblNumberUnitsNonMember.TabIndex = 18
        Me.lblNumberUnitsNonMember.Text = "Number of Units for Related Non-Member Properties:"
        '
        'lblNumberUnitsMember
        '
        Me.lblNumberUnitsMember.AutoSize = True
        Me.lblNumberUnitsMember.Location = New System.Drawing.Point(26, 9)
        Me.lblNumberUnitsMember.Name = "lblNumberUnitsMember"
        Me.lblNumberUnitsMember.Size = New System.Drawing.Size(232, 13)
        Me.lblNumberUnitsMember.TabIndex = 17
        Me.lblNumberUnitsMember.Text = "Number of Units for Related Member Properties:"
        '
        'ddlOwnerStatusType
        '
        Me.ddlOwnerStatusType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlOwnerStatusType.FormattingEnabled = True
        Me.ddlOwnerStatusType.Location = New System.Drawing.Point(437, 9)
        Me.ddlOwnerStatusType.Name = "ddlOwnerStatusType"
        Me.ddlOwnerStatusType.Size = New System.Drawing.Size(128, 21)
        Me.ddlOwnerStatusType.TabIndex = 26
        Me.ddlOwnerStatusType.Visible = False
        '
        'lblOwnerStatus
        '
        Me.lblOwnerStatus.AutoSize = True
        Me.lblOwnerStatus.Location = New System.Drawing.Point(357, 12)
        Me.lblOwnerStatus.Name = "lblOwnerStatus"
        Me.lblOwnerStatus.Size = New System.Drawing.Size(74, 13)
        Me.lblOwnerStatus.TabIndex = 27
        Me.lblOwnerStatus.Text = "Owner Status:"
        Me.lblOwnerStatus.Visible = False
        '
        'txtNAAID
        '
        Me.txtNAAID.Location = New System.Drawing.Point(264, 84)
        Me.txtNAAID.Name = "txtNAAID"
        Me.txtNAAID.Size = New System.Drawing.Size(128, 20)
        Me.txtNAAID.TabIndex = 49
        Me.txtNAAID.Visible = False
        '
        'lblVELVETIXId
        '
        Me.lblVELVETIXId.AutoSize = True
        Me.lblVELVETIXId.Location = New System.Drawing.Point(212, 87)
        Me.lblVELVETIXId.Name = "lblVELVETIXId"
        Me.lblVELVETIXId.Size = New System.Drawing.Size(46, 13)
        Me.lblVELVETIXId.TabIndex = 48
        Me.lblVELVETIXId.Text = "VELVETIX ID:"
        Me.lblVELVETIXId.Visible = False
        '
        'lblNumberUnitsMemberValue
        '
        Me.lblNumberUnitsMemberValue.AutoSize = True
        Me.lblNumberUnitsMemberValue.Location = New System.Drawing.Point(264, 9)
        Me.lblNumberUnitsMemberValue.Name = "lblNumberUnitsMemberValue"
        Me.lblNumberUnitsMemberValue.Size = New System.Drawing.Size(34, 13)
        Me.lblNumberUnitsMemberValue.TabIndex = 50
        Me.lblNumberUnitsMemberValue.Text = "Value"
        '
        'lblNumberUnitsNonMemberValue
        '
        Me.lblNumberUnitsNonMemberValue.AutoSize = True
        Me.lblNumberUnitsNonMemberValue.Location = New System.Drawing.Point(264, 34)
        Me.lblNumberUnitsNonMemberValue.Name = "lblNumberUnitsNonMemberValue"
        Me.lblNumberUnitsNonMemberValue.Size = New System.Drawing.Size(34, 13)
        Me.lblNumberUnitsNonMemberValue.TabIndex = 51
        Me.lblNumberUnitsNonMemberValue.Text = "Value"
        '
        'chkOverride
        '
        Me.chkOverride.AutoSize = True
        Me.chkOverride.Location = New System.Drawing.Point(336, 61)
        Me.chkOverride.Name = "chkOverride"
        Me.chkOverride.Size = New System.Drawing.Size(66, 17)
        Me.chkOverride.TabIndex = 52
        Me.chkOverride.Text = "Override"
        Me.chkOverride.UseVisualStyleBackColor = True
        '
        'ucOwnersProfileType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkOverride)
        Me.Controls.Add(Me.lblNumberUnitsNonMemberValue)
        Me.Controls.Add(Me.lblNumberUnitsMemberValue)
        Me.Controls.Add(Me.txtNAAID)
        Me.Controls.Add(Me.lblVELVETIXId)
        Me.Controls.Add(Me.lblOwnerStatus)
        Me.Controls.Add(Me.ddlOwnerStatusType)
        Me.Controls.Add(Me.numTotalUnitsOwned)
        Me.Controls.Add(Me.lblTotalNumberUnitsOwned)
        Me.Controls.Add(Me.lblNumberUnitsNonMember)
        Me.Controls.Add(Me.lblNumberUnitsMember)
        Me.Controls.Add(Me.Label2)
        Me.Name = "ucOwnersProfileType"
        Me.Size = New System.Drawing.Size(577, 144)
        CType(Me.numTotalUnitsOwned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents numTotalUnitsOwned As NumericUpDown
    Friend WithEvents lblTotalNumberUnitsOwned As Label
    Friend WithEvents lblNumberUnitsNonMember As Label
    Friend WithEvents lblNumberUnitsMember As Label
    Friend WithEvents ddlOwnerStatusType As ComboBox
    Friend WithEvents lblOwnerStatus As Label
    Friend WithEvents txtNAAID As TextBox
    Friend WithEvents lblVELVETIXId As Label
    Friend WithEvents lblNumberUnitsMemberValue As Label
    Friend WithEvents lblNumberUnitsNonMemberValue As Label
    Friend WithEvents chkOverride As CheckBox
End Class
