<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAffiliatesProfileType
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
        Me.grpAffiliateInfo = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'grpAffiliateInfo
        '
        Me.grpAffiliateInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpAffiliateInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpAffiliateInfo.Name = "grpAffiliateInfo"
        Me.grpAffiliateInfo.Size = New System.Drawing.Size(750, 110)
        Me.grpAffiliateInfo.TabIndex = 0
        Me.grpAffiliateInfo.TabStop = False
        Me.grpAffiliateInfo.Text = "Affiliate Info"
        '
        'ucAffiliatesProfileType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpAffiliateInfo)
        Me.Name = "ucAffiliatesProfileType"
        Me.Size = New System.Drawing.Size(750, 110)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpAffiliateInfo As GroupBox
End Class
