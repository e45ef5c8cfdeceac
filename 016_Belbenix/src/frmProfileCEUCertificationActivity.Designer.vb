<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileCEUCertificationActivity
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
        Me.pnlCEUFormContainer = New System.Windows.Forms.Panel()
        Me.tblCertificationActivityForm = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCEUSourceType = New System.Windows.Forms.Label()
        Me.lblCEUActivityDate = New System.Windows.Forms.Label()
        Me.dteCEUActivityDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCEUType = New System.Windows.Forms.Label()
        Me.ddCECreditType = New System.Windows.Forms.ComboBox()
        Me.txtCreditsEarned = New System.Windows.Forms.NumericUpDown()
        Me.lblEvent = New System.Windows.Forms.Label()
        Me.lblCEUCreditsEarned = New System.Windows.Forms.Label()
        Me.lblEventName = New System.Windows.Forms.Label()
        Me.lblExpires = New System.Windows.Forms.Label()
        Me.pnlControlButtonPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblExpirationDate = New System.Windows.Forms.Label()
        Me.ddCEUActivitySources = New System.Windows.Forms.ComboBox()
        Me.lblNoExpire = New System.Windows.Forms.Label()
        Me.pnlCEUFormContainer.SuspendLayout()
        Me.tblCertificationActivityForm.SuspendLayout()
        CType(Me.txtCreditsEarned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlControlButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCEUFormContainer
        '
        Me.pnlCEUFormContainer.AutoScroll = True
        Me.pnlCEUFormContainer.AutoSize = True
        Me.pnlCEUFormContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCEUFormContainer.Controls.Add(Me.tblCertificationActivityForm)
        Me.pnlCEUFormContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCEUFormContainer.Location = New System.Drawing.Point(10, 10)
        Me.pnlCEUFormContainer.Name = "pnlCEUFormContainer"
        Me.pnlCEUFormContainer.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.pnlCEUFormContainer.Size = New System.Drawing.Size(244, 167)
        Me.pnlCEUFormContainer.TabIndex = 1
        '
        'tblCertificationActivityForm
        '
        Me.tblCertificationActivityForm.AutoSize = True
        Me.tblCertificationActivityForm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblCertificationActivityForm.ColumnCount = 2
        Me.tblCertificationActivityForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCertificationActivityForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCertificationActivityForm.Controls.Add(Me.lblCEUSourceType, 0, 0)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblCEUActivityDate, 0, 1)
        Me.tblCertificationActivityForm.Controls.Add(Me.dteCEUActivityDate, 1, 1)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblCEUType, 0, 2)
        Me.tblCertificationActivityForm.Controls.Add(Me.ddCECreditType, 1, 2)
        Me.tblCertificationActivityForm.Controls.Add(Me.txtCreditsEarned, 1, 3)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblEvent, 0, 4)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblCEUCreditsEarned, 0, 3)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblEventName, 1, 4)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblExpires, 0, 5)
        Me.tblCertificationActivityForm.Controls.Add(Me.pnlControlButtonPanel, 1, 6)
        Me.tblCertificationActivityForm.Controls.Add(Me.ddCEUActivitySources, 1, 0)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblExpirationDate, 1, 5)
        Me.tblCertificationActivityForm.Controls.Add(Me.lblNoExpire, 1, 5)
        Me.tblCertificationActivityForm.Location = New System.Drawing.Point(0, 0)
        Me.tblCertificationActivityForm.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCertificationActivityForm.Name = "tblCertificationActivityForm"
        Me.tblCertificationActivityForm.Padding = New System.Windows.Forms.Padding(0, 0, 25, 0)
        Me.tblCertificationActivityForm.RowCount = 7
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCertificationActivityForm.Size = New System.Drawing.Size(237, 192)
        Me.tblCertificationActivityForm.TabIndex = 0
        '
        'lblCEUSourceType
        '
        Me.lblCEUSourceType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCEUSourceType.AutoSize = True
        Me.lblCEUSourceType.Location = New System.Drawing.Point(38, 7)
        Me.lblCEUSourceType.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCEUSourceType.Name = "lblCEUSourceType"
        Me.lblCEUSourceType.Size = New System.Drawing.Size(44, 13)
        Me.lblCEUSourceType.TabIndex = 3
        Me.lblCEUSourceType.Text = "Source:"
        Me.lblCEUSourceType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCEUActivityDate
        '
        Me.lblCEUActivityDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCEUActivityDate.AutoSize = True
        Me.lblCEUActivityDate.Location = New System.Drawing.Point(49, 33)
        Me.lblCEUActivityDate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCEUActivityDate.Name = "lblCEUActivityDate"
        Me.lblCEUActivityDate.Size = New System.Drawing.Size(33, 13)
        Me.lblCEUActivityDate.TabIndex = 7
        Me.lblCEUActivityDate.Text = "Date:"
        Me.lblCEUActivityDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dteCEUActivityDate
        '
        Me.dteCEUActivityDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteCEUActivityDate.Location = New System.Drawing.Point(88, 30)
        Me.dteCEUActivityDate.Name = "dteCEUActivityDate"
        Me.dteCEUActivityDate.Size = New System.Drawing.Size(121, 20)
        Me.dteCEUActivityDate.TabIndex = 8
        '
        'lblCEUType
        '
        Me.lblCEUType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCEUType.AutoSize = True
        Me.lblCEUType.Location = New System.Drawing.Point(23, 60)
        Me.lblCEUType.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCEUType.Name = "lblCEUType"
        Me.lblCEUType.Size = New System.Drawing.Size(59, 13)
        Me.lblCEUType.TabIndex = 2
        Me.lblCEUType.Text = "CEU Type:"
        Me.lblCEUType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddCECreditType
        '
        Me.ddCECreditType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCECreditType.DropDownWidth = 250
        Me.ddCECreditType.FormattingEnabled = True
        Me.ddCECreditType.Location = New System.Drawing.Point(88, 56)
        Me.ddCECreditType.Name = "ddCECreditType"
        Me.ddCECreditType.Size = New System.Drawing.Size(121, 21)
        Me.ddCECreditType.TabIndex = 11
        '
        'txtCreditsEarned
        '
        Me.txtCreditsEarned.DecimalPlaces = 2
        Me.txtCreditsEarned.Location = New System.Drawing.Point(88, 83)
        Me.txtCreditsEarned.Name = "txtCreditsEarned"
        Me.txtCreditsEarned.Size = New System.Drawing.Size(120, 20)
        Me.txtCreditsEarned.TabIndex = 12
        '
        'lblEvent
        '
        Me.lblEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEvent.AutoSize = True
        Me.lblEvent.Location = New System.Drawing.Point(44, 112)
        Me.lblEvent.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(38, 13)
        Me.lblEvent.TabIndex = 1
        Me.lblEvent.Text = "Event:"
        Me.lblEvent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCEUCreditsEarned
        '
        Me.lblCEUCreditsEarned.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCEUCreditsEarned.AutoSize = True
        Me.lblCEUCreditsEarned.Location = New System.Drawing.Point(3, 86)
        Me.lblCEUCreditsEarned.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCEUCreditsEarned.Name = "lblCEUCreditsEarned"
        Me.lblCEUCreditsEarned.Size = New System.Drawing.Size(79, 13)
        Me.lblCEUCreditsEarned.TabIndex = 10
        Me.lblCEUCreditsEarned.Text = "Credits Earned:"
        Me.lblCEUCreditsEarned.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEventName
        '
        Me.lblEventName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEventName.AutoSize = True
        Me.lblEventName.Location = New System.Drawing.Point(88, 109)
        Me.lblEventName.Margin = New System.Windows.Forms.Padding(3)
        Me.lblEventName.MaximumSize = New System.Drawing.Size(121, 0)
        Me.lblEventName.Name = "lblEventName"
        Me.lblEventName.Size = New System.Drawing.Size(111, 26)
        Me.lblEventName.TabIndex = 15
        Me.lblEventName.Text = "event name event na me long test"
        '
        'lblExpires
        '
        Me.lblExpires.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpires.AutoSize = True
        Me.lblExpires.Location = New System.Drawing.Point(38, 141)
        Me.lblExpires.Margin = New System.Windows.Forms.Padding(3)
        Me.lblExpires.Name = "lblExpires"
        Me.lblExpires.Size = New System.Drawing.Size(44, 13)
        Me.lblExpires.TabIndex = 16
        Me.lblExpires.Text = "Expires:"
        Me.lblExpires.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlControlButtonPanel
        '
        Me.pnlControlButtonPanel.AutoSize = True
        Me.pnlControlButtonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlControlButtonPanel.Controls.Add(Me.btnSave)
        Me.pnlControlButtonPanel.Controls.Add(Me.btnCancel)
        Me.pnlControlButtonPanel.Location = New System.Drawing.Point(88, 160)
        Me.pnlControlButtonPanel.Name = "pnlControlButtonPanel"
        Me.pnlControlButtonPanel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.pnlControlButtonPanel.Size = New System.Drawing.Size(116, 29)
        Me.pnlControlButtonPanel.TabIndex = 14
        '
        'btnSave
        '
        Me.btnSave.AutoSize = True
        Me.btnSave.Location = New System.Drawing.Point(0, 3)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(50, 26)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.Location = New System.Drawing.Point(56, 3)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 26)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblExpirationDate.AutoSize = True
        Me.lblExpirationDate.Location = New System.Drawing.Point(88, 141)
        Me.lblExpirationDate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblExpirationDate.MaximumSize = New System.Drawing.Size(121, 0)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(28, 13)
        Me.lblExpirationDate.TabIndex = 17
        Me.lblExpirationDate.Text = "       "
        Me.lblExpirationDate.Visible = False
        '
        'ddCEUActivitySources
        '
        Me.ddCEUActivitySources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCEUActivitySources.DropDownWidth = 250
        Me.ddCEUActivitySources.FormattingEnabled = True
        Me.ddCEUActivitySources.Location = New System.Drawing.Point(88, 3)
        Me.ddCEUActivitySources.Name = "ddCEUActivitySources"
        Me.ddCEUActivitySources.Size = New System.Drawing.Size(121, 21)
        Me.ddCEUActivitySources.TabIndex = 6
        '
        'lblNoExpire
        '
        Me.lblNoExpire.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNoExpire.AutoSize = True
        Me.lblNoExpire.Location = New System.Drawing.Point(88, 141)
        Me.lblNoExpire.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNoExpire.Name = "lblNoExpire"
        Me.lblNoExpire.Size = New System.Drawing.Size(27, 13)
        Me.lblNoExpire.TabIndex = 18
        Me.lblNoExpire.Text = "N/A"
        Me.lblNoExpire.Visible = False
        '
        'frmProfileCEUCertificationActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 187)
        Me.Controls.Add(Me.pnlCEUFormContainer)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(280, 225)
        Me.Name = "frmProfileCEUCertificationActivity"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmProfileCEUCertificationActivity"
        Me.pnlCEUFormContainer.ResumeLayout(False)
        Me.pnlCEUFormContainer.PerformLayout()
        Me.tblCertificationActivityForm.ResumeLayout(False)
        Me.tblCertificationActivityForm.PerformLayout()
        CType(Me.txtCreditsEarned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlControlButtonPanel.ResumeLayout(False)
        Me.pnlControlButtonPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCEUFormContainer As Panel
    Friend WithEvents tblCertificationActivityForm As TableLayoutPanel
    Friend WithEvents lblEvent As Label
    Friend WithEvents lblCEUSourceType As Label
    Friend WithEvents ddCEUActivitySources As ComboBox
    Friend WithEvents dteCEUActivityDate As DateTimePicker
    Friend WithEvents lblCEUType As Label
    Friend WithEvents lblCEUActivityDate As Label
    Friend WithEvents ddCECreditType As ComboBox
    Friend WithEvents txtCreditsEarned As NumericUpDown
    Friend WithEvents lblCEUCreditsEarned As Label
    Friend WithEvents pnlControlButtonPanel As FlowLayoutPanel
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblEventName As Label
    Friend WithEvents lblExpires As Label
    Friend WithEvents lblExpirationDate As Label
    Friend WithEvents lblNoExpire As Label
End Class
