<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberDropNotConfigured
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
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tblButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.pnlCancel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblPrompt = New System.Windows.Forms.LinkLabel()
        Me.lblPromptNote = New System.Windows.Forms.Label()
        Me.tblMain.SuspendLayout()
        Me.tblButtons.SuspendLayout()
        Me.pnlCancel.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.tblButtons, 0, 1)
        Me.tblMain.Controls.Add(Me.pnlMain, 0, 0)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(10)
        Me.tblMain.RowCount = 2
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(373, 262)
        Me.tblMain.TabIndex = 0
        '
        'tblButtons
        '
        Me.tblButtons.AutoSize = True
        Me.tblButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblButtons.ColumnCount = 2
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Controls.Add(Me.btnContinue, 0, 0)
        Me.tblButtons.Controls.Add(Me.pnlCancel, 1, 0)
        Me.tblButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tblButtons.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblButtons.Location = New System.Drawing.Point(10, 229)
        Me.tblButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tblButtons.Name = "tblButtons"
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Size = New System.Drawing.Size(353, 23)
        Me.tblButtons.TabIndex = 1
        '
        'btnContinue
        '
        Me.btnContinue.AutoSize = True
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnContinue.Location = New System.Drawing.Point(0, 0)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(0)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(150, 23)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "Continue Manual Drop"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'pnlCancel
        '
        Me.pnlCancel.AutoSize = True
        Me.pnlCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCancel.Controls.Add(Me.btnCancel)
        Me.pnlCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCancel.Location = New System.Drawing.Point(176, 0)
        Me.pnlCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlCancel.Name = "pnlCancel"
        Me.pnlCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCancel.Size = New System.Drawing.Size(177, 23)
        Me.pnlCancel.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(27, 0)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(150, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel and Don't Drop"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.AutoSize = True
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.Controls.Add(Me.lblPrompt)
        Me.pnlMain.Controls.Add(Me.lblPromptNote)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(10, 10)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(353, 209)
        Me.pnlMain.TabIndex = 2
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.CausesValidation = False
        Me.lblPrompt.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrompt.LinkArea = New System.Windows.Forms.LinkArea(60, 40)
        Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.lblPrompt.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(341, 42)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.TabStop = True
        Me.lblPrompt.Text = "You do not have any Drop Actions configured in your system. Click here to add aut" & _
    "omated Drop Actions, or click ""Continue"" below to continue editing the profile."
        Me.lblPrompt.UseCompatibleTextRendering = True
        '
        'lblPromptNote
        '
        Me.lblPromptNote.AutoSize = True
        Me.lblPromptNote.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPromptNote.Location = New System.Drawing.Point(0, 52)
        Me.lblPromptNote.Margin = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblPromptNote.Name = "lblPromptNote"
        Me.lblPromptNote.Size = New System.Drawing.Size(334, 39)
        Me.lblPromptNote.TabIndex = 1
        Me.lblPromptNote.Text = "Note that until Drop Actions are configured, you will need to manually update Mem" & _
    "ber Activity, Billing records, open Invoices, and Affiliation Codes for dropped " & _
    "members."
        '
        'frmMemberDropNotConfigured
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(373, 262)
        Me.Controls.Add(Me.tblMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMemberDropNotConfigured"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Member Drop Not Configured"
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.tblButtons.ResumeLayout(False)
        Me.tblButtons.PerformLayout()
        Me.pnlCancel.ResumeLayout(False)
        Me.pnlCancel.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents pnlCancel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblPrompt As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPromptNote As System.Windows.Forms.Label
End Class
