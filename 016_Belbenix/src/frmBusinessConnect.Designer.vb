<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBusinessConnect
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
        Me.lblStatusMessage = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWelcomeMessage = New System.Windows.Forms.TextBox()
        Me.lnkWebPreferences = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'lblStatusMessage
        '
        Me.lblStatusMessage.AutoSize = True
        Me.lblStatusMessage.Location = New System.Drawing.Point(13, 13)
        Me.lblStatusMessage.Name = "lblStatusMessage"
        Me.lblStatusMessage.Size = New System.Drawing.Size(520, 14)
        Me.lblStatusMessage.TabIndex = 0
        Me.lblStatusMessage.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Welcome message"
        '
        'txtWelcomeMessage
        '
        Me.txtWelcomeMessage.Location = New System.Drawing.Point(16, 67)
        Me.txtWelcomeMessage.Name = "txtWelcomeMessage"
        Me.txtWelcomeMessage.Size = New System.Drawing.Size(528, 180)
        Me.txtWelcomeMessage.TabIndex = 2
        Me.txtWelcomeMessage.Multiline = True
        Me.txtWelcomeMessage.ReadOnly = True
        Me.txtWelcomeMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lnkWebPreferences
        '
        Me.lnkWebPreferences.AutoSize = True
        Me.lnkWebPreferences.Location = New System.Drawing.Point(13, 262)
        Me.lnkWebPreferences.Name = "lnkWebPreferences"
        Me.lnkWebPreferences.Size = New System.Drawing.Size(200, 14)
        Me.lnkWebPreferences.TabIndex = 3
        Me.lnkWebPreferences.Text = "Web Preferences"
        '
        'frmBusinessConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.lnkWebPreferences)
        Me.Controls.Add(Me.txtWelcomeMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStatusMessage)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBusinessConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Business Connect"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStatusMessage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWelcomeMessage As System.Windows.Forms.TextBox
    Friend WithEvents lnkWebPreferences As System.Windows.Forms.LinkLabel
End Class
