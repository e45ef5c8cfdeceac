<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBelbenixDialog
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
        Me.lstNews = New System.Windows.Forms.ListBox()
        Me.wbNews = New System.Windows.Forms.WebBrowser()
        Me.chkDoNotShowAgain = New System.Windows.Forms.CheckBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstNews
        '
        Me.lstNews.Location = New System.Drawing.Point(12, 12)
        Me.lstNews.Name = "lstNews"
        Me.lstNews.Size = New System.Drawing.Size(220, 420)
        Me.lstNews.TabIndex = 0
        '
        'wbNews
        '
        Me.wbNews.Location = New System.Drawing.Point(240, 12)
        Me.wbNews.Name = "wbNews"
        Me.wbNews.Size = New System.Drawing.Size(508, 420)
        Me.wbNews.TabIndex = 1
        '
        'chkDoNotShowAgain
        '
        Me.chkDoNotShowAgain.Location = New System.Drawing.Point(12, 444)
        Me.chkDoNotShowAgain.Name = "chkDoNotShowAgain"
        Me.chkDoNotShowAgain.Size = New System.Drawing.Size(300, 20)
        Me.chkDoNotShowAgain.TabIndex = 2
        Me.chkDoNotShowAgain.Text = "Do not show these again"
        Me.chkDoNotShowAgain.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(673, 442)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmBelbenixDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.chkDoNotShowAgain)
        Me.Controls.Add(Me.wbNews)
        Me.Controls.Add(Me.lstNews)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmBelbenixDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "News"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lstNews As System.Windows.Forms.ListBox
    Friend WithEvents wbNews As System.Windows.Forms.WebBrowser
    Friend WithEvents chkDoNotShowAgain As System.Windows.Forms.CheckBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
