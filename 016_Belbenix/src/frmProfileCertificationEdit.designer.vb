<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProfileCertificationEdit
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlProfileCertificationForm = New System.Windows.Forms.Panel()
        Me.tblProfileCertificationForm = New System.Windows.Forms.TableLayoutPanel()
        Me.lblReinstated = New System.Windows.Forms.Label()
        Me.lblCertificationDate = New System.Windows.Forms.Label()
        Me.lblCertificationType = New System.Windows.Forms.Label()
        Me.txtCertificationNumber = New System.Windows.Forms.TextBox()
        Me.lblCertificationNumber = New System.Windows.Forms.Label()
        Me.dteCertification = New System.Windows.Forms.DateTimePicker()
        Me.pnlCertificationTypeDDContainer = New System.Windows.Forms.FlowLayoutPanel()
        Me.ddAddCertificationType = New System.Windows.Forms.ComboBox()
        Me.lblCertificationTypeEdit = New System.Windows.Forms.Label()
        Me.lblExpires = New System.Windows.Forms.Label()
        Me.pnlControlButtonPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblExpiresDate = New System.Windows.Forms.Label()
        Me.pnllReinstatedControls = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbReinstated = New System.Windows.Forms.CheckBox()
        Me.dteReinstated = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlProfileCertificationForm.SuspendLayout()
        Me.tblProfileCertificationForm.SuspendLayout()
        Me.pnlCertificationTypeDDContainer.SuspendLayout()
        Me.pnlControlButtonPanel.SuspendLayout()
        Me.pnllReinstatedControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlProfileCertificationForm
        '
        Me.pnlProfileCertificationForm.AutoScroll = True
        Me.pnlProfileCertificationForm.AutoSize = True
        Me.pnlProfileCertificationForm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlProfileCertificationForm.BackColor = System.Drawing.Color.Transparent
        Me.pnlProfileCertificationForm.Controls.Add(Me.tblProfileCertificationForm)
        Me.pnlProfileCertificationForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProfileCertificationForm.Location = New System.Drawing.Point(10, 10)
        Me.pnlProfileCertificationForm.Name = "pnlProfileCertificationForm"
        Me.pnlProfileCertificationForm.Size = New System.Drawing.Size(280, 182)
        Me.pnlProfileCertificationForm.TabIndex = 2
        '
        'tblProfileCertificationForm
        '
        Me.tblProfileCertificationForm.AutoSize = True
        Me.tblProfileCertificationForm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblProfileCertificationForm.ColumnCount = 2
        Me.tblProfileCertificationForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblProfileCertificationForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblProfileCertificationForm.Controls.Add(Me.lblReinstated, 0, 3)
        Me.tblProfileCertificationForm.Controls.Add(Me.lblCertificationDate, 0, 2)
        Me.tblProfileCertificationForm.Controls.Add(Me.lblCertificationType, 0, 0)
        Me.tblProfileCertificationForm.Controls.Add(Me.txtCertificationNumber, 1, 1)
        Me.tblProfileCertificationForm.Controls.Add(Me.lblCertificationNumber, 0, 1)
        Me.tblProfileCertificationForm.Controls.Add(Me.dteCertification, 1, 2)
        Me.tblProfileCertificationForm.Controls.Add(Me.pnlCertificationTypeDDContainer, 1, 0)
        Me.tblProfileCertificationForm.Controls.Add(Me.lblExpires, 0, 4)
        Me.tblProfileCertificationForm.Controls.Add(Me.pnlControlButtonPanel, 1, 5)
        Me.tblProfileCertificationForm.Controls.Add(Me.lblExpiresDate, 1, 4)
        Me.tblProfileCertificationForm.Controls.Add(Me.pnllReinstatedControls, 1, 3)
        Me.tblProfileCertificationForm.Location = New System.Drawing.Point(0, 0)
        Me.tblProfileCertificationForm.Margin = New System.Windows.Forms.Padding(0)
        Me.tblProfileCertificationForm.Name = "tblProfileCertificationForm"
        Me.tblProfileCertificationForm.RowCount = 6
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblProfileCertificationForm.Size = New System.Drawing.Size(360, 171)
        Me.tblProfileCertificationForm.TabIndex = 0
        '
        'lblReinstated
        '
        Me.lblReinstated.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblReinstated.AutoSize = True
        Me.lblReinstated.Location = New System.Drawing.Point(52, 94)
        Me.lblReinstated.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.lblReinstated.Name = "lblReinstated"
        Me.lblReinstated.Size = New System.Drawing.Size(56, 13)
        Me.lblReinstated.TabIndex = 14
        Me.lblReinstated.Text = "Renewed:"
        Me.lblReinstated.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCertificationDate
        '
        Me.lblCertificationDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCertificationDate.AutoSize = True
        Me.lblCertificationDate.Location = New System.Drawing.Point(17, 65)
        Me.lblCertificationDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.lblCertificationDate.Name = "lblCertificationDate"
        Me.lblCertificationDate.Size = New System.Drawing.Size(91, 13)
        Me.lblCertificationDate.TabIndex = 12
        Me.lblCertificationDate.Text = "Certification Date:"
        Me.lblCertificationDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCertificationType
        '
        Me.lblCertificationType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCertificationType.AutoSize = True
        Me.lblCertificationType.Location = New System.Drawing.Point(16, 10)
        Me.lblCertificationType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.lblCertificationType.Name = "lblCertificationType"
        Me.lblCertificationType.Size = New System.Drawing.Size(92, 13)
        Me.lblCertificationType.TabIndex = 1
        Me.lblCertificationType.Text = "Certification Type:"
        Me.lblCertificationType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCertificationNumber
        '
        Me.txtCertificationNumber.Location = New System.Drawing.Point(114, 36)
        Me.txtCertificationNumber.Name = "txtCertificationNumber"
        Me.txtCertificationNumber.Size = New System.Drawing.Size(121, 20)
        Me.txtCertificationNumber.TabIndex = 1
        '
        'lblCertificationNumber
        '
        Me.lblCertificationNumber.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCertificationNumber.AutoSize = True
        Me.lblCertificationNumber.Location = New System.Drawing.Point(3, 39)
        Me.lblCertificationNumber.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.lblCertificationNumber.Name = "lblCertificationNumber"
        Me.lblCertificationNumber.Size = New System.Drawing.Size(105, 13)
        Me.lblCertificationNumber.TabIndex = 2
        Me.lblCertificationNumber.Text = "Certification Number:"
        Me.lblCertificationNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dteCertification
        '
        Me.dteCertification.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteCertification.Location = New System.Drawing.Point(114, 62)
        Me.dteCertification.Name = "dteCertification"
        Me.dteCertification.Size = New System.Drawing.Size(121, 20)
        Me.dteCertification.TabIndex = 2
        '
        'pnlCertificationTypeDDContainer
        '
        Me.pnlCertificationTypeDDContainer.AutoSize = True
        Me.pnlCertificationTypeDDContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCertificationTypeDDContainer.Controls.Add(Me.ddAddCertificationType)
        Me.pnlCertificationTypeDDContainer.Controls.Add(Me.lblCertificationTypeEdit)
        Me.pnlCertificationTypeDDContainer.Location = New System.Drawing.Point(111, 3)
        Me.pnlCertificationTypeDDContainer.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.pnlCertificationTypeDDContainer.Name = "pnlCertificationTypeDDContainer"
        Me.pnlCertificationTypeDDContainer.Size = New System.Drawing.Size(249, 27)
        Me.pnlCertificationTypeDDContainer.TabIndex = 11
        '
        'ddAddCertificationType
        '
        Me.ddAddCertificationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAddCertificationType.DropDownWidth = 250
        Me.ddAddCertificationType.FormattingEnabled = True
        Me.ddAddCertificationType.Location = New System.Drawing.Point(3, 3)
        Me.ddAddCertificationType.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.ddAddCertificationType.MaximumSize = New System.Drawing.Size(300, 0)
        Me.ddAddCertificationType.Name = "ddAddCertificationType"
        Me.ddAddCertificationType.Size = New System.Drawing.Size(121, 21)
        Me.ddAddCertificationType.TabIndex = 7
        '
        'lblCertificationTypeEdit
        '
        Me.lblCertificationTypeEdit.AutoSize = True
        Me.lblCertificationTypeEdit.Location = New System.Drawing.Point(127, 0)
        Me.lblCertificationTypeEdit.MaximumSize = New System.Drawing.Size(121, 0)
        Me.lblCertificationTypeEdit.Name = "lblCertificationTypeEdit"
        Me.lblCertificationTypeEdit.Size = New System.Drawing.Size(119, 26)
        Me.lblCertificationTypeEdit.TabIndex = 6
        Me.lblCertificationTypeEdit.Text = "Certification Type Being Edited Goes Here"
        '
        'lblExpires
        '
        Me.lblExpires.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblExpires.AutoSize = True
        Me.lblExpires.Location = New System.Drawing.Point(64, 120)
        Me.lblExpires.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.lblExpires.Name = "lblExpires"
        Me.lblExpires.Size = New System.Drawing.Size(44, 13)
        Me.lblExpires.TabIndex = 15
        Me.lblExpires.Text = "Expires:"
        Me.lblExpires.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlControlButtonPanel
        '
        Me.pnlControlButtonPanel.AutoSize = True
        Me.pnlControlButtonPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlControlButtonPanel.Controls.Add(Me.btnSave)
        Me.pnlControlButtonPanel.Controls.Add(Me.btnCancel)
        Me.pnlControlButtonPanel.Location = New System.Drawing.Point(114, 139)
        Me.pnlControlButtonPanel.Name = "pnlControlButtonPanel"
        Me.pnlControlButtonPanel.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.pnlControlButtonPanel.Size = New System.Drawing.Size(122, 29)
        Me.pnlControlButtonPanel.TabIndex = 2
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
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0, 0, 6, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(60, 26)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblExpiresDate
        '
        Me.lblExpiresDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblExpiresDate.AutoSize = True
        Me.lblExpiresDate.Location = New System.Drawing.Point(114, 120)
        Me.lblExpiresDate.MaximumSize = New System.Drawing.Size(121, 0)
        Me.lblExpiresDate.Name = "lblExpiresDate"
        Me.lblExpiresDate.Size = New System.Drawing.Size(28, 13)
        Me.lblExpiresDate.TabIndex = 16
        Me.lblExpiresDate.Text = "       "
        Me.ToolTip1.SetToolTip(Me.lblExpiresDate, "Calculated from Certification/Renewed date and Certificate Type Length")
        Me.lblExpiresDate.UseMnemonic = False
        '
        'pnllReinstatedControls
        '
        Me.pnllReinstatedControls.AutoSize = True
        Me.pnllReinstatedControls.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnllReinstatedControls.Controls.Add(Me.cbReinstated)
        Me.pnllReinstatedControls.Controls.Add(Me.dteReinstated)
        Me.pnllReinstatedControls.Location = New System.Drawing.Point(114, 88)
        Me.pnllReinstatedControls.Name = "pnllReinstatedControls"
        Me.pnllReinstatedControls.Padding = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.pnllReinstatedControls.Size = New System.Drawing.Size(154, 26)
        Me.pnllReinstatedControls.TabIndex = 17
        '
        'cbReinstated
        '
        Me.cbReinstated.AutoSize = True
        Me.cbReinstated.BackColor = System.Drawing.Color.Transparent
        Me.cbReinstated.Location = New System.Drawing.Point(3, 6)
        Me.cbReinstated.Margin = New System.Windows.Forms.Padding(3, 6, 0, 3)
        Me.cbReinstated.Name = "cbReinstated"
        Me.cbReinstated.Size = New System.Drawing.Size(15, 14)
        Me.cbReinstated.TabIndex = 3
        Me.cbReinstated.UseVisualStyleBackColor = False
        '
        'dteReinstated
        '
        Me.dteReinstated.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteReinstated.Location = New System.Drawing.Point(20, 3)
        Me.dteReinstated.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.dteReinstated.Name = "dteReinstated"
        Me.dteReinstated.Size = New System.Drawing.Size(101, 20)
        Me.dteReinstated.TabIndex = 4
        '
        'frmProfileCertificationEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 202)
        Me.Controls.Add(Me.pnlProfileCertificationForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 190)
        Me.Name = "frmProfileCertificationEdit"
        Me.Padding = New System.Windows.Forms.Padding(10, 10, 10, 10)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Certification"
        Me.TopMost = True
        Me.pnlProfileCertificationForm.ResumeLayout(False)
        Me.pnlProfileCertificationForm.PerformLayout()
        Me.tblProfileCertificationForm.ResumeLayout(False)
        Me.tblProfileCertificationForm.PerformLayout()
        Me.pnlCertificationTypeDDContainer.ResumeLayout(False)
        Me.pnlCertificationTypeDDContainer.PerformLayout()
        Me.pnlControlButtonPanel.ResumeLayout(False)
        Me.pnlControlButtonPanel.PerformLayout()
        Me.pnllReinstatedControls.ResumeLayout(False)
        Me.pnllReinstatedControls.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlProfileCertificationForm As Panel
    Friend WithEvents tblProfileCertificationForm As TableLayoutPanel
    Friend WithEvents lblCertificationType As Label
    Friend WithEvents pnlControlButtonPanel As FlowLayoutPanel
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents txtCertificationNumber As TextBox
    Friend WithEvents lblCertificationNumber As Label
    Friend WithEvents lblReinstated As Label
    Friend WithEvents lblCertificationDate As Label
    Friend WithEvents dteCertification As DateTimePicker
    Friend WithEvents pnlCertificationTypeDDContainer As FlowLayoutPanel
    Friend WithEvents ddAddCertificationType As ComboBox
    Friend WithEvents lblCertificationTypeEdit As Label
    Friend WithEvents dteReinstated As DateTimePicker
    Friend WithEvents lblExpires As Label
    Friend WithEvents lblExpiresDate As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnllReinstatedControls As FlowLayoutPanel
    Friend WithEvents cbReinstated As CheckBox
End Class
