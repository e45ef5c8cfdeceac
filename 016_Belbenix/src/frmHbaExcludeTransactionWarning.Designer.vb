<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHbaExcludeTransactionWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHbaExcludeTransactionWarning))
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlText = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblText = New System.Windows.Forms.Label()
        Me.pnlRight = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlLeft = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.tblMain.SuspendLayout()
        Me.pnlText.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 2
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblMain.Controls.Add(Me.pnlText, 0, 0)
        Me.tblMain.Controls.Add(Me.pnlRight, 0, 1)
        Me.tblMain.Controls.Add(Me.pnlLeft, 0, 1)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(374, 124)
        Me.tblMain.TabIndex = 0
        '
        'pnlText
        '
        Me.pnlText.AutoSize = True
        Me.pnlText.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.SetColumnSpan(Me.pnlText, 2)
        Me.pnlText.Controls.Add(Me.lblText)
        Me.pnlText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlText.Location = New System.Drawing.Point(3, 3)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(368, 83)
        Me.pnlText.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Location = New System.Drawing.Point(3, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(361, 52)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = resources.GetString("lblText.Text")
        '
        'pnlRight
        '
        Me.pnlRight.AutoSize = True
        Me.pnlRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlRight.Controls.Add(Me.btnNo)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRight.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.pnlRight.Location = New System.Drawing.Point(190, 92)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(181, 29)
        Me.pnlRight.TabIndex = 1
        '
        'pnlLeft
        '
        Me.pnlLeft.AutoSize = True
        Me.pnlLeft.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlLeft.Controls.Add(Me.btnYes)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLeft.Location = New System.Drawing.Point(3, 92)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(181, 29)
        Me.pnlLeft.TabIndex = 2
        '
        'btnYes
        '
        Me.btnYes.AutoSize = True
        Me.btnYes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Location = New System.Drawing.Point(3, 3)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(143, 23)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "Yes, Exclude Transactions"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.AutoSize = True
        Me.btnNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Location = New System.Drawing.Point(92, 3)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.btnNo.Size = New System.Drawing.Size(86, 23)
        Me.btnNo.TabIndex = 0
        Me.btnNo.Text = "No, Cancel"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'frmHbaExcludeTransactionWarning
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(374, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.tblMain)
        Me.Name = "frmHbaExcludeTransactionWarning"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Warning Excluding Transactions"
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlLeft.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tblMain As TableLayoutPanel
    Friend WithEvents pnlText As FlowLayoutPanel
    Friend WithEvents lblText As Label
    Friend WithEvents pnlRight As FlowLayoutPanel
    Friend WithEvents btnNo As Button
    Friend WithEvents pnlLeft As FlowLayoutPanel
    Friend WithEvents btnYes As Button
End Class
