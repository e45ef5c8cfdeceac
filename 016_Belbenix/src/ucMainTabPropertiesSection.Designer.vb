<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucMainTabPropertiesSection
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grpProperty = New System.Windows.Forms.GroupBox()
        Me.lnkManagementCompany = New System.Windows.Forms.LinkLabel()
        Me.lblManagementCompany = New System.Windows.Forms.Label()
        Me.lnkOwner = New System.Windows.Forms.LinkLabel()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.numUnits = New System.Windows.Forms.NumericUpDown()
        Me.lblNumberUnits = New System.Windows.Forms.Label()
        Me.grpProperty.SuspendLayout()
        CType(Me.numUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpProperty
        '
        Me.grpProperty.Controls.Add(Me.lnkManagementCompany)
        Me.grpProperty.Controls.Add(Me.lblManagementCompany)
        Me.grpProperty.Controls.Add(Me.lnkOwner)
        Me.grpProperty.Controls.Add(Me.lblOwner)
        Me.grpProperty.Controls.Add(Me.numUnits)
        Me.grpProperty.Controls.Add(Me.lblNumberUnits)
        Me.grpProperty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpProperty.Location = New System.Drawing.Point(0, 0)
        Me.grpProperty.Name = "grpProperty"
        Me.grpProperty.Size = New System.Drawing.Size(750, 110)
        Me.grpProperty.TabIndex = 0
        Me.grpProperty.TabStop = False
        Me.grpProperty.Text = "Property Info"
        '
        'lnkManagementCompany
        '
        Me.lnkManagementCompany.AutoEllipsis = True
        Me.lnkManagementCompany.AutoSize = True
        Me.lnkManagementCompany.Location = New System.Drawing.Point(135, 77)
        Me.lnkManagementCompany.MaximumSize = New System.Drawing.Size(400, 20)
        Me.lnkManagementCompany.Name = "lnkManagementCompany"
        Me.lnkManagementCompany.Size = New System.Drawing.Size(22, 13)
        Me.lnkManagementCompany.TabIndex = 5
        Me.lnkManagementCompany.TabStop = True
        Me.lnkManagementCompany.Text = "     "
        '
        'lblManagementCompany
        '
        Me.lblManagementCompany.AutoSize = True
        Me.lblManagementCompany.Location = New System.Drawing.Point(7, 77)
        Me.lblManagementCompany.Name = "lblManagementCompany"
        Me.lblManagementCompany.Size = New System.Drawing.Size(119, 13)
        Me.lblManagementCompany.TabIndex = 4
        Me.lblManagementCompany.Text = "Management Company:"
        '
        'lnkOwner
        '
        Me.lnkOwner.AutoEllipsis = True
        Me.lnkOwner.AutoSize = True
        Me.lnkOwner.Location = New System.Drawing.Point(135, 52)
        Me.lnkOwner.MaximumSize = New System.Drawing.Size(400, 20)
        Me.lnkOwner.Name = "lnkOwner"
        Me.lnkOwner.Size = New System.Drawing.Size(22, 13)
        Me.lnkOwner.TabIndex = 3
        Me.lnkOwner.TabStop = True
        Me.lnkOwner.Text = "     "
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Location = New System.Drawing.Point(85, 52)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(41, 13)
        Me.lblOwner.TabIndex = 2
        Me.lblOwner.Text = "Owner:"
        '
        'numUnits
        '
        Me.numUnits.Location = New System.Drawing.Point(135, 22)
        Me.numUnits.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numUnits.Name = "numUnits"
        Me.numUnits.Size = New System.Drawing.Size(60, 20)
        Me.numUnits.TabIndex = 1
        '
        'lblNumberUnits
        '
        Me.lblNumberUnits.AutoSize = True
        Me.lblNumberUnits.Location = New System.Drawing.Point(40, 24)
        Me.lblNumberUnits.Name = "lblNumberUnits"
        Me.lblNumberUnits.Size = New System.Drawing.Size(86, 13)
        Me.lblNumberUnits.TabIndex = 0
        Me.lblNumberUnits.Text = "Number of Units:"
        '
        'ucMainTabPropertiesSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpProperty)
        Me.Name = "ucMainTabPropertiesSection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.grpProperty.ResumeLayout(False)
        Me.grpProperty.PerformLayout()
        CType(Me.numUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpProperty As GroupBox
    Friend WithEvents lblNumberUnits As Label
    Friend WithEvents lblManagementCompany As Label
    Friend WithEvents lnkOwner As LinkLabel
    Friend WithEvents lblOwner As Label
    Friend WithEvents numUnits As NumericUpDown
    Friend WithEvents lnkManagementCompany As LinkLabel
End Class
