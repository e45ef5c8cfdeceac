<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignMembershipLevel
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
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.ddMembershipLevel = New System.Windows.Forms.ComboBox()
        Me.tblButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.tbNotificationEmail = New System.Windows.Forms.TextBox()
        Me.lblEmailPrompt = New System.Windows.Forms.Label()
        Me.lblStarting = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAffectDescr = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.tblButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.AutoSize = True
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.Controls.Add(Me.tblMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(284, 278)
        Me.pnlMain.TabIndex = 0
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.BackColor = System.Drawing.SystemColors.Window
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.lblPrompt, 0, 0)
        Me.tblMain.Controls.Add(Me.ddMembershipLevel, 0, 1)
        Me.tblMain.Controls.Add(Me.tblButtons, 0, 5)
        Me.tblMain.Controls.Add(Me.tbNotificationEmail, 0, 4)
        Me.tblMain.Controls.Add(Me.lblEmailPrompt, 0, 3)
        Me.tblMain.Controls.Add(Me.lblStarting, 0, 6)
        Me.tblMain.Controls.Add(Me.lblAffectDescr, 0, 2)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(10, 10, 35, 10)
        Me.tblMain.RowCount = 7
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(284, 278)
        Me.tblMain.TabIndex = 1
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Location = New System.Drawing.Point(10, 20)
        Me.lblPrompt.Margin = New System.Windows.Forms.Padding(0, 10, 0, 8)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(117, 13)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "How many profiles is it?"
        '
        'ddMembershipLevel
        '
        Me.ddMembershipLevel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ddMembershipLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddMembershipLevel.FormattingEnabled = True
        Me.ddMembershipLevel.Location = New System.Drawing.Point(10, 41)
        Me.ddMembershipLevel.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.ddMembershipLevel.Name = "ddMembershipLevel"
        Me.ddMembershipLevel.Size = New System.Drawing.Size(239, 21)
        Me.ddMembershipLevel.TabIndex = 1
        '
        'tblButtons
        '
        Me.tblButtons.AutoSize = True
        Me.tblButtons.ColumnCount = 2
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Controls.Add(Me.btnCancel, 1, 0)
        Me.tblButtons.Controls.Add(Me.btnContinue, 0, 0)
        Me.tblButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblButtons.Location = New System.Drawing.Point(10, 173)
        Me.tblButtons.Margin = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.tblButtons.Name = "tblButtons"
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Size = New System.Drawing.Size(239, 23)
        Me.tblButtons.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(159, 0)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(15, 0, 15, 0)
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.AutoSize = True
        Me.btnContinue.Location = New System.Drawing.Point(0, 0)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(0)
        Me.btnContinue.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Padding = New System.Windows.Forms.Padding(15, 0, 15, 0)
        Me.btnContinue.Size = New System.Drawing.Size(89, 23)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'tbNotificationEmail
        '
        Me.tbNotificationEmail.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbNotificationEmail.Location = New System.Drawing.Point(10, 138)
        Me.tbNotificationEmail.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.tbNotificationEmail.Name = "tbNotificationEmail"
        Me.tbNotificationEmail.Size = New System.Drawing.Size(239, 20)
        Me.tbNotificationEmail.TabIndex = 3
        '
        'lblEmailPrompt
        '
        Me.lblEmailPrompt.AutoSize = True
        Me.lblEmailPrompt.Location = New System.Drawing.Point(10, 122)
        Me.lblEmailPrompt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblEmailPrompt.Name = "lblEmailPrompt"
        Me.lblEmailPrompt.Size = New System.Drawing.Size(132, 13)
        Me.lblEmailPrompt.TabIndex = 4
        Me.lblEmailPrompt.Text = "Notification Email Address:"
        Me.ToolTip1.SetToolTip(Me.lblEmailPrompt, "This process runs in the background. This email will be notified when the process" & _
        " is complete.")
        '
        'lblStarting
        '
        Me.lblStarting.AutoSize = True
        Me.lblStarting.Location = New System.Drawing.Point(10, 204)
        Me.lblStarting.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStarting.Name = "lblStarting"
        Me.lblStarting.Size = New System.Drawing.Size(161, 13)
        Me.lblStarting.TabIndex = 5
        Me.lblStarting.Text = "Assignment starting. Please wait."
        '
        'lblAffectDescr
        '
        Me.lblAffectDescr.AutoSize = True
        Me.lblAffectDescr.Location = New System.Drawing.Point(10, 68)
        Me.lblAffectDescr.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.lblAffectDescr.Name = "lblAffectDescr"
        Me.lblAffectDescr.Size = New System.Drawing.Size(237, 39)
        Me.lblAffectDescr.TabIndex = 6
        Me.lblAffectDescr.Text = "Note: this will update any Billing, Affiliation Code, and Listing information bas" & _
    "ed on the new Membership Level settings."
        '
        'frmAssignMembershipLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 278)
        Me.Controls.Add(Me.pnlMain)
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "frmAssignMembershipLevel"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Assign a Membership Level"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.tblButtons.ResumeLayout(False)
        Me.tblButtons.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents ddMembershipLevel As System.Windows.Forms.ComboBox
    Friend WithEvents tblButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents tbNotificationEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailPrompt As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblStarting As System.Windows.Forms.Label
    Friend WithEvents lblAffectDescr As Label
End Class
