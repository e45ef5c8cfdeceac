<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdCampaignCreateProfileDialog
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
        Me.ddOrgtoIndRelationType = New System.Windows.Forms.ComboBox()
        Me.ddOrgToAssocRelationType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCreateProfile = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ddOrgtoIndRelationType
        '
        Me.ddOrgtoIndRelationType.FormattingEnabled = True
        Me.ddOrgtoIndRelationType.Location = New System.Drawing.Point(15, 29)
        Me.ddOrgtoIndRelationType.Name = "ddOrgtoIndRelationType"
        Me.ddOrgtoIndRelationType.Size = New System.Drawing.Size(425, 22)
        Me.ddOrgtoIndRelationType.TabIndex = 0
        '
        'ddOrgToAssocRelationType
        '
        Me.ddOrgToAssocRelationType.FormattingEnabled = True
        Me.ddOrgToAssocRelationType.Location = New System.Drawing.Point(15, 71)
        Me.ddOrgToAssocRelationType.Name = "ddOrgToAssocRelationType"
        Me.ddOrgToAssocRelationType.Size = New System.Drawing.Size(425, 22)
        Me.ddOrgToAssocRelationType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Order's Organization is related to the the Order's Main Contact as:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(416, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "This Campaign's Profile is related to the Order's Organization as:"
        '
        'cmdCreateProfile
        '
        Me.cmdCreateProfile.Location = New System.Drawing.Point(15, 100)
        Me.cmdCreateProfile.Name = "cmdCreateProfile"
        Me.cmdCreateProfile.Size = New System.Drawing.Size(124, 23)
        Me.cmdCreateProfile.TabIndex = 4
        Me.cmdCreateProfile.Text = "Create Profile"
        Me.cmdCreateProfile.UseVisualStyleBackColor = True
        '
        'frmAdCampaignCreateProfileDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 136)
        Me.Controls.Add(Me.cmdCreateProfile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ddOrgToAssocRelationType)
        Me.Controls.Add(Me.ddOrgtoIndRelationType)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmAdCampaignCreateProfileDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Profile"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ddOrgtoIndRelationType As System.Windows.Forms.ComboBox
    Friend WithEvents ddOrgToAssocRelationType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCreateProfile As System.Windows.Forms.Button
End Class
