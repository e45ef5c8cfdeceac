<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmReportDownload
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRemoteFolder = New System.Windows.Forms.TextBox()
        Me.cmdGetList = New System.Windows.Forms.Button()
        Me.lstReports = New System.Windows.Forms.CheckedListBox()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Reports folder on the web site"
        '
        'txtRemoteFolder
        '
        Me.txtRemoteFolder.Location = New System.Drawing.Point(16, 35)
        Me.txtRemoteFolder.Name = "txtRemoteFolder"
        Me.txtRemoteFolder.Size = New System.Drawing.Size(330, 22)
        Me.txtRemoteFolder.TabIndex = 1
        Me.txtRemoteFolder.Text = "/CALLANIX/Reports"
        '
        'cmdGetList
        '
        Me.cmdGetList.Location = New System.Drawing.Point(352, 34)
        Me.cmdGetList.Name = "cmdGetList"
        Me.cmdGetList.Size = New System.Drawing.Size(115, 23)
        Me.cmdGetList.TabIndex = 2
        Me.cmdGetList.Text = "Get List"
        Me.cmdGetList.UseVisualStyleBackColor = True
        '
        'lstReports
        '
        Me.lstReports.Location = New System.Drawing.Point(16, 68)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(451, 280)
        Me.lstReports.TabIndex = 3
        Me.lstReports.CheckOnClick = True
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(311, 360)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(75, 23)
        Me.cmdDownload.TabIndex = 4
        Me.cmdDownload.Text = "Download"
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(392, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmReportDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(480, 400)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.lstReports)
        Me.Controls.Add(Me.cmdGetList)
        Me.Controls.Add(Me.txtRemoteFolder)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmReportDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Latest Reports"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRemoteFolder As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetList As System.Windows.Forms.Button
    Friend WithEvents lstReports As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
