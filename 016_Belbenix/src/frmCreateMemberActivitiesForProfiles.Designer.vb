<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateMemberActivitiesForProfiles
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
        Me.lblMemberActivity = New System.Windows.Forms.Label()
        Me.lblActivityDate = New System.Windows.Forms.Label()
        Me.ddMemberActivityType = New System.Windows.Forms.ComboBox()
        Me.dteActivityDate = New System.Windows.Forms.DateTimePicker()
        Me.pnlButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tblMain.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 2
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.lblMemberActivity, 0, 0)
        Me.tblMain.Controls.Add(Me.lblActivityDate, 0, 1)
        Me.tblMain.Controls.Add(Me.ddMemberActivityType, 1, 0)
        Me.tblMain.Controls.Add(Me.dteActivityDate, 1, 1)
        Me.tblMain.Controls.Add(Me.pnlButtons, 1, 2)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(10)
        Me.tblMain.RowCount = 4
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(314, 133)
        Me.tblMain.TabIndex = 0
        '
        'lblMemberActivity
        '
        Me.lblMemberActivity.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMemberActivity.AutoSize = True
        Me.lblMemberActivity.Location = New System.Drawing.Point(13, 17)
        Me.lblMemberActivity.Name = "lblMemberActivity"
        Me.lblMemberActivity.Size = New System.Drawing.Size(112, 13)
        Me.lblMemberActivity.TabIndex = 0
        Me.lblMemberActivity.Text = "Member Activity Type:"
        '
        'lblActivityDate
        '
        Me.lblActivityDate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblActivityDate.AutoSize = True
        Me.lblActivityDate.Location = New System.Drawing.Point(58, 43)
        Me.lblActivityDate.Name = "lblActivityDate"
        Me.lblActivityDate.Size = New System.Drawing.Size(67, 13)
        Me.lblActivityDate.TabIndex = 1
        Me.lblActivityDate.Text = "Activity Date"
        '
        'ddMemberActivityType
        '
        Me.ddMemberActivityType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddMemberActivityType.DropDownWidth = 300
        Me.ddMemberActivityType.FormattingEnabled = True
        Me.ddMemberActivityType.Location = New System.Drawing.Point(131, 13)
        Me.ddMemberActivityType.Name = "ddMemberActivityType"
        Me.ddMemberActivityType.Size = New System.Drawing.Size(121, 21)
        Me.ddMemberActivityType.TabIndex = 2
        '
        'dteActivityDate
        '
        Me.dteActivityDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteActivityDate.Location = New System.Drawing.Point(131, 40)
        Me.dteActivityDate.Name = "dteActivityDate"
        Me.dteActivityDate.Size = New System.Drawing.Size(104, 20)
        Me.dteActivityDate.TabIndex = 3
        Me.dteActivityDate.Value = New Date(2017, 7, 3, 15, 33, 32, 0)
        '
        'pnlButtons
        '
        Me.pnlButtons.AutoSize = True
        Me.pnlButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlButtons.Controls.Add(Me.btnOk)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtons.Location = New System.Drawing.Point(128, 78)
        Me.pnlButtons.Margin = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(176, 29)
        Me.pnlButtons.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(3, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(84, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCreateMemberActivitiesForProfiles
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(314, 133)
        Me.Controls.Add(Me.tblMain)
        Me.MinimumSize = New System.Drawing.Size(330, 172)
        Me.Name = "frmCreateMemberActivitiesForProfiles"
        Me.ShowIcon = False
        Me.Text = "Create Member Activities"
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblMain As TableLayoutPanel
    Friend WithEvents lblMemberActivity As Label
    Friend WithEvents lblActivityDate As Label
    Friend WithEvents ddMemberActivityType As ComboBox
    Friend WithEvents dteActivityDate As DateTimePicker
    Friend WithEvents pnlButtons As FlowLayoutPanel
    Friend WithEvents btnOk As Button
    Friend WithEvents btnCancel As Button
End Class
