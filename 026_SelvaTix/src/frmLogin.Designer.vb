<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Me.wbBrowser = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ddLicenseKey = New System.Windows.Forms.ComboBox()
        Me.btnApplyLicenseKey = New System.Windows.Forms.Button()
        Me.txtLicKey = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAtlasLiteMode = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'wbBrowser
        '
        Me.wbBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbBrowser.Location = New System.Drawing.Point(0, 0)
        Me.wbBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbBrowser.Name = "wbBrowser"
        Me.wbBrowser.ScriptErrorsSuppressed = True
        Me.wbBrowser.ScrollBarsEnabled = False
        Me.wbBrowser.Size = New System.Drawing.Size(815, 671)
        Me.wbBrowser.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.wbBrowser)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(817, 673)
        Me.Panel1.TabIndex = 2
        '
        'ddLicenseKey
        '
        Me.ddLicenseKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ddLicenseKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddLicenseKey.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddLicenseKey.FormattingEnabled = True
        Me.ddLicenseKey.Location = New System.Drawing.Point(12, 691)
        Me.ddLicenseKey.Name = "ddLicenseKey"
        Me.ddLicenseKey.Size = New System.Drawing.Size(347, 23)
        Me.ddLicenseKey.TabIndex = 3
        '
        'btnApplyLicenseKey
        '
        Me.btnApplyLicenseKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApplyLicenseKey.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyLicenseKey.Location = New System.Drawing.Point(365, 691)
        Me.btnApplyLicenseKey.Name = "btnApplyLicenseKey"
        Me.btnApplyLicenseKey.Size = New System.Drawing.Size(75, 23)
        Me.btnApplyLicenseKey.TabIndex = 4
        Me.btnApplyLicenseKey.Text = "Apply"
        Me.btnApplyLicenseKey.UseVisualStyleBackColor = True
        '
        'txtLicKey
        '
        Me.txtLicKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLicKey.Location = New System.Drawing.Point(13, 693)
        Me.txtLicKey.Name = "txtLicKey"
        Me.txtLicKey.Size = New System.Drawing.Size(346, 22)
        Me.txtLicKey.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtLicKey, "Enter License Key")
        '
        'chkAtlasLiteMode
        '
        Me.chkAtlasLiteMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAtlasLiteMode.AutoSize = True
        Me.chkAtlasLiteMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAtlasLiteMode.Location = New System.Drawing.Point(683, 694)
        Me.chkAtlasLiteMode.Name = "chkAtlasLiteMode"
        Me.chkAtlasLiteMode.Size = New System.Drawing.Size(145, 17)
        Me.chkAtlasLiteMode.TabIndex = 6
        Me.chkAtlasLiteMode.Text = "Launch Atlas Financials"
        Me.chkAtlasLiteMode.UseVisualStyleBackColor = True
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 724)
        Me.Controls.Add(Me.chkAtlasLiteMode)
        Me.Controls.Add(Me.txtLicKey)
        Me.Controls.Add(Me.btnApplyLicenseKey)
        Me.Controls.Add(Me.ddLicenseKey)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmLogin"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desktop Connect"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wbBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ddLicenseKey As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplyLicenseKey As System.Windows.Forms.Button
    Friend WithEvents txtLicKey As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAtlasLiteMode As System.Windows.Forms.CheckBox
End Class
