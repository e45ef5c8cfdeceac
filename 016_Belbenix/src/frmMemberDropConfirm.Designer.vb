<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberDropConfirm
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
        Me.tblMainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.tblButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.pnlCancel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tblForm = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.rdoYes = New System.Windows.Forms.RadioButton()
        Me.rdoNo = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDropActivityType = New System.Windows.Forms.Label()
        Me.ddMemberActivityType = New System.Windows.Forms.ComboBox()
        Me.tblMainLayout.SuspendLayout()
        Me.tblButtons.SuspendLayout()
        Me.pnlCancel.SuspendLayout()
        Me.tblForm.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMainLayout
        '
        Me.tblMainLayout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMainLayout.ColumnCount = 1
        Me.tblMainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMainLayout.Controls.Add(Me.tblButtons, 0, 1)
        Me.tblMainLayout.Controls.Add(Me.tblForm, 0, 0)
        Me.tblMainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMainLayout.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblMainLayout.Location = New System.Drawing.Point(0, 0)
        Me.tblMainLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.tblMainLayout.Name = "tblMainLayout"
        Me.tblMainLayout.Padding = New System.Windows.Forms.Padding(10)
        Me.tblMainLayout.RowCount = 2
        Me.tblMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMainLayout.Size = New System.Drawing.Size(387, 167)
        Me.tblMainLayout.TabIndex = 1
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
        Me.tblButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblButtons.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.tblButtons.Location = New System.Drawing.Point(10, 134)
        Me.tblButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tblButtons.Name = "tblButtons"
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Size = New System.Drawing.Size(367, 23)
        Me.tblButtons.TabIndex = 0
        '
        'btnContinue
        '
        Me.btnContinue.AutoSize = True
        Me.btnContinue.Location = New System.Drawing.Point(0, 0)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(0)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(150, 23)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'pnlCancel
        '
        Me.pnlCancel.AutoSize = True
        Me.pnlCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCancel.Controls.Add(Me.btnCancel)
        Me.pnlCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCancel.Location = New System.Drawing.Point(183, 0)
        Me.pnlCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlCancel.Name = "pnlCancel"
        Me.pnlCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pnlCancel.Size = New System.Drawing.Size(184, 23)
        Me.pnlCancel.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(34, 0)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(150, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tblForm
        '
        Me.tblForm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblForm.ColumnCount = 1
        Me.tblForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblForm.Controls.Add(Me.lblPrompt, 0, 0)
        Me.tblForm.Controls.Add(Me.rdoYes, 0, 1)
        Me.tblForm.Controls.Add(Me.rdoNo, 0, 3)
        Me.tblForm.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.tblForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblForm.Location = New System.Drawing.Point(10, 10)
        Me.tblForm.Margin = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.tblForm.Name = "tblForm"
        Me.tblForm.RowCount = 4
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblForm.Size = New System.Drawing.Size(367, 114)
        Me.tblForm.TabIndex = 1
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrompt.Location = New System.Drawing.Point(0, 0)
        Me.lblPrompt.Margin = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(367, 13)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "Would you like to complete all configured Drop Actions for this member?"
        '
        'rdoYes
        '
        Me.rdoYes.AutoSize = True
        Me.rdoYes.Location = New System.Drawing.Point(15, 21)
        Me.rdoYes.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.rdoYes.Name = "rdoYes"
        Me.rdoYes.Size = New System.Drawing.Size(185, 17)
        Me.rdoYes.TabIndex = 2
        Me.rdoYes.TabStop = True
        Me.rdoYes.Text = "Yes - Use the saved Drop Actions"
        Me.rdoYes.UseVisualStyleBackColor = True
        '
        'rdoNo
        '
        Me.rdoNo.AutoSize = True
        Me.rdoNo.Location = New System.Drawing.Point(15, 71)
        Me.rdoNo.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.rdoNo.Name = "rdoNo"
        Me.rdoNo.Size = New System.Drawing.Size(172, 17)
        Me.rdoNo.TabIndex = 5
        Me.rdoNo.TabStop = True
        Me.rdoNo.Text = "No - Manually drop the member"
        Me.rdoNo.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDropActivityType)
        Me.FlowLayoutPanel1.Controls.Add(Me.ddMemberActivityType)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(31, 44)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(31, 3, 3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(333, 21)
        Me.FlowLayoutPanel1.TabIndex = 5
        '
        'lblDropActivityType
        '
        Me.lblDropActivityType.AutoSize = True
        Me.lblDropActivityType.Location = New System.Drawing.Point(0, 4)
        Me.lblDropActivityType.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lblDropActivityType.Name = "lblDropActivityType"
        Me.lblDropActivityType.Size = New System.Drawing.Size(97, 13)
        Me.lblDropActivityType.TabIndex = 3
        Me.lblDropActivityType.Text = "Drop Activity Type:"
        '
        'ddMemberActivityType
        '
        Me.ddMemberActivityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddMemberActivityType.FormattingEnabled = True
        Me.ddMemberActivityType.Location = New System.Drawing.Point(100, 0)
        Me.ddMemberActivityType.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ddMemberActivityType.Name = "ddMemberActivityType"
        Me.ddMemberActivityType.Size = New System.Drawing.Size(121, 21)
        Me.ddMemberActivityType.TabIndex = 4
        '
        'frmMemberDropConfirm
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(387, 167)
        Me.Controls.Add(Me.tblMainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "frmMemberDropConfirm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Member Drop"
        Me.tblMainLayout.ResumeLayout(False)
        Me.tblMainLayout.PerformLayout()
        Me.tblButtons.ResumeLayout(False)
        Me.tblButtons.PerformLayout()
        Me.pnlCancel.ResumeLayout(False)
        Me.pnlCancel.PerformLayout()
        Me.tblForm.ResumeLayout(False)
        Me.tblForm.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblMainLayout As TableLayoutPanel
    Friend WithEvents tblButtons As TableLayoutPanel
    Friend WithEvents btnContinue As Button
    Friend WithEvents pnlCancel As FlowLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents tblForm As TableLayoutPanel
    Friend WithEvents lblPrompt As Label
    Friend WithEvents rdoNo As RadioButton
    Friend WithEvents rdoYes As RadioButton
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblDropActivityType As Label
    Friend WithEvents ddMemberActivityType As ComboBox
End Class
