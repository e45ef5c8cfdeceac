<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMainTabGeneralOrganizationSection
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
        Me.grpGeneralOrganization = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'grpGeneralOrganization
        '
        Me.grpGeneralOrganization.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpGeneralOrganization.Location = New System.Drawing.Point(0, 0)
        Me.grpGeneralOrganization.Name = "grpGeneralOrganization"
        Me.grpGeneralOrganization.Size = New System.Drawing.Size(750, 110)
        Me.grpGeneralOrganization.TabIndex = 0
        Me.grpGeneralOrganization.TabStop = False
        Me.grpGeneralOrganization.Text = "General Organization Info"
        '
        'ucMainTabGeneralOrganizationSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpGeneralOrganization)
        Me.Name = "ucMainTabGeneralOrganizationSection"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGeneralOrganization As System.Windows.Forms.GroupBox

End Class
