<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInformzManualSync
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnSync = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbSyncRelatedProfiles = New System.Windows.Forms.CheckBox()
        Me.cbSyncMainContacts = New System.Windows.Forms.CheckBox()
        Me.tblProfileUpdateDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dteProfileLastUpdatedStart = New System.Windows.Forms.DateTimePicker()
        Me.dteProfileLastUpdatedEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblProfileUpdateDate = New System.Windows.Forms.Label()
        Me.tblAffCodes = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAffCodes = New System.Windows.Forms.Label()
        Me.lblAffCodeInstr = New System.Windows.Forms.Label()
        Me.lblMain = New System.Windows.Forms.Label()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.lstAffCodes = New System.Windows.Forms.ListBox()
        Me.ddAffCodeSelector = New System.Windows.Forms.ComboBox()
        Me.btnAffCodeAdd = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tblProfileUpdateDate.SuspendLayout()
        Me.tblAffCodes.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSync.AutoSize = True
        Me.btnSync.Location = New System.Drawing.Point(425, 307)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Padding = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.btnSync.Size = New System.Drawing.Size(142, 23)
        Me.btnSync.TabIndex = 5
        Me.btnSync.Text = "Sync Lists with Informz"
        Me.btnSync.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.Controls.Add(Me.cbSyncMainContacts)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbSyncRelatedProfiles)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 255)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(382, 46)
        Me.FlowLayoutPanel1.TabIndex = 6
        '
        'cbSyncRelatedProfiles
        '
        Me.cbSyncRelatedProfiles.AutoSize = True
        Me.cbSyncRelatedProfiles.Location = New System.Drawing.Point(3, 26)
        Me.cbSyncRelatedProfiles.Name = "cbSyncRelatedProfiles"
        Me.cbSyncRelatedProfiles.Size = New System.Drawing.Size(376, 17)
        Me.cbSyncRelatedProfiles.TabIndex = 1
        Me.cbSyncRelatedProfiles.Text = "Sync all Related Profiles set to Receive Communication of Member profiles"
        Me.cbSyncRelatedProfiles.UseVisualStyleBackColor = True
        '
        'cbSyncMainContacts
        '
        Me.cbSyncMainContacts.AutoSize = True
        Me.cbSyncMainContacts.Location = New System.Drawing.Point(3, 3)
        Me.cbSyncMainContacts.Name = "cbSyncMainContacts"
        Me.cbSyncMainContacts.Size = New System.Drawing.Size(223, 17)
        Me.cbSyncMainContacts.TabIndex = 0
        Me.cbSyncMainContacts.Text = "Sync all Main Contacts of Member profiles"
        Me.cbSyncMainContacts.UseVisualStyleBackColor = True
        '
        'tblProfileUpdateDate
        '
        Me.tblProfileUpdateDate.AutoSize = True
        Me.tblProfileUpdateDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblProfileUpdateDate.ColumnCount = 3
        Me.tblProfileUpdateDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblProfileUpdateDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblProfileUpdateDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblProfileUpdateDate.Controls.Add(Me.dteProfileLastUpdatedEnd, 2, 0)
        Me.tblProfileUpdateDate.Controls.Add(Me.dteProfileLastUpdatedStart, 0, 0)
        Me.tblProfileUpdateDate.Controls.Add(Me.Label1, 1, 0)
        Me.tblProfileUpdateDate.Location = New System.Drawing.Point(5, 211)
        Me.tblProfileUpdateDate.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.tblProfileUpdateDate.Name = "tblProfileUpdateDate"
        Me.tblProfileUpdateDate.RowCount = 1
        Me.tblProfileUpdateDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblProfileUpdateDate.Size = New System.Drawing.Size(228, 26)
        Me.tblProfileUpdateDate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "-"
        '
        'dteProfileLastUpdatedStart
        '
        Me.dteProfileLastUpdatedStart.CustomFormat = ""
        Me.dteProfileLastUpdatedStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteProfileLastUpdatedStart.Location = New System.Drawing.Point(3, 3)
        Me.dteProfileLastUpdatedStart.Name = "dteProfileLastUpdatedStart"
        Me.dteProfileLastUpdatedStart.Size = New System.Drawing.Size(100, 20)
        Me.dteProfileLastUpdatedStart.TabIndex = 0
        '
        'dteProfileLastUpdatedEnd
        '
        Me.dteProfileLastUpdatedEnd.CustomFormat = ""
        Me.dteProfileLastUpdatedEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteProfileLastUpdatedEnd.Location = New System.Drawing.Point(131, 3)
        Me.dteProfileLastUpdatedEnd.Name = "dteProfileLastUpdatedEnd"
        Me.dteProfileLastUpdatedEnd.Size = New System.Drawing.Size(94, 20)
        Me.dteProfileLastUpdatedEnd.TabIndex = 1
        '
        'lblProfileUpdateDate
        '
        Me.lblProfileUpdateDate.AutoSize = True
        Me.lblProfileUpdateDate.Location = New System.Drawing.Point(5, 198)
        Me.lblProfileUpdateDate.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblProfileUpdateDate.Name = "lblProfileUpdateDate"
        Me.lblProfileUpdateDate.Size = New System.Drawing.Size(103, 13)
        Me.lblProfileUpdateDate.TabIndex = 3
        Me.lblProfileUpdateDate.Text = "Profile Last Updated"
        '
        'tblAffCodes
        '
        Me.tblAffCodes.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tblAffCodes.AutoSize = True
        Me.tblAffCodes.ColumnCount = 2
        Me.tblAffCodes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblAffCodes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblAffCodes.Controls.Add(Me.lblAffCodeInstr, 0, 3)
        Me.tblAffCodes.Controls.Add(Me.lblAffCodes, 0, 0)
        Me.tblAffCodes.Controls.Add(Me.ddAffCodeSelector, 0, 1)
        Me.tblAffCodes.Controls.Add(Me.btnAffCodeAdd, 1, 1)
        Me.tblAffCodes.Controls.Add(Me.lstAffCodes, 0, 2)
        Me.tblAffCodes.Location = New System.Drawing.Point(5, 26)
        Me.tblAffCodes.Margin = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.tblAffCodes.Name = "tblAffCodes"
        Me.tblAffCodes.RowCount = 4
        Me.tblAffCodes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblAffCodes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblAffCodes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblAffCodes.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblAffCodes.Size = New System.Drawing.Size(557, 157)
        Me.tblAffCodes.TabIndex = 2
        '
        'lblAffCodes
        '
        Me.lblAffCodes.AutoSize = True
        Me.tblAffCodes.SetColumnSpan(Me.lblAffCodes, 2)
        Me.lblAffCodes.Location = New System.Drawing.Point(0, 0)
        Me.lblAffCodes.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAffCodes.Name = "lblAffCodes"
        Me.lblAffCodes.Size = New System.Drawing.Size(82, 13)
        Me.lblAffCodes.TabIndex = 1
        Me.lblAffCodes.Text = "Affiliation Codes"
        '
        'lblAffCodeInstr
        '
        Me.lblAffCodeInstr.AutoSize = True
        Me.tblAffCodes.SetColumnSpan(Me.lblAffCodeInstr, 2)
        Me.lblAffCodeInstr.Location = New System.Drawing.Point(0, 144)
        Me.lblAffCodeInstr.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAffCodeInstr.Name = "lblAffCodeInstr"
        Me.lblAffCodeInstr.Size = New System.Drawing.Size(255, 13)
        Me.lblAffCodeInstr.TabIndex = 5
        Me.lblAffCodeInstr.Text = "Double click affiliation code to remove it from this list."
        '
        'lblMain
        '
        Me.lblMain.AutoSize = True
        Me.lblMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.Location = New System.Drawing.Point(5, 5)
        Me.lblMain.Margin = New System.Windows.Forms.Padding(0, 0, 3, 8)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(125, 13)
        Me.lblMain.TabIndex = 0
        Me.lblMain.Text = "Informz Manual Sync"
        '
        'tblMain
        '
        Me.tblMain.AutoScroll = True
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblMain.Controls.Add(Me.lblMain, 0, 0)
        Me.tblMain.Controls.Add(Me.tblAffCodes, 0, 1)
        Me.tblMain.Controls.Add(Me.lblProfileUpdateDate, 0, 2)
        Me.tblMain.Controls.Add(Me.tblProfileUpdateDate, 0, 3)
        Me.tblMain.Controls.Add(Me.FlowLayoutPanel1, 0, 4)
        Me.tblMain.Controls.Add(Me.btnSync, 0, 5)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(5)
        Me.tblMain.RowCount = 6
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblMain.Size = New System.Drawing.Size(575, 328)
        Me.tblMain.TabIndex = 1
        '
        'lstAffCodes
        '
        Me.tblAffCodes.SetColumnSpan(Me.lstAffCodes, 2)
        Me.lstAffCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAffCodes.FormattingEnabled = True
        Me.lstAffCodes.Location = New System.Drawing.Point(0, 45)
        Me.lstAffCodes.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.lstAffCodes.Name = "lstAffCodes"
        Me.lstAffCodes.Size = New System.Drawing.Size(557, 96)
        Me.lstAffCodes.TabIndex = 4
        '
        'ddAffCodeSelector
        '
        Me.ddAffCodeSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAffCodeSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAffCodeSelector.FormattingEnabled = True
        Me.ddAffCodeSelector.Location = New System.Drawing.Point(0, 17)
        Me.ddAffCodeSelector.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.ddAffCodeSelector.Name = "ddAffCodeSelector"
        Me.ddAffCodeSelector.Size = New System.Drawing.Size(450, 21)
        Me.ddAffCodeSelector.TabIndex = 2
        '
        'btnAffCodeAdd
        '
        Me.btnAffCodeAdd.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnAffCodeAdd.Location = New System.Drawing.Point(467, 16)
        Me.btnAffCodeAdd.Name = "btnAffCodeAdd"
        Me.btnAffCodeAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAffCodeAdd.TabIndex = 3
        Me.btnAffCodeAdd.Text = "Add"
        Me.btnAffCodeAdd.UseVisualStyleBackColor = True
        '
        'ucInformzManualSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tblMain)
        Me.Name = "ucInformzManualSync"
        Me.Size = New System.Drawing.Size(575, 328)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.tblProfileUpdateDate.ResumeLayout(False)
        Me.tblProfileUpdateDate.PerformLayout()
        Me.tblAffCodes.ResumeLayout(False)
        Me.tblAffCodes.PerformLayout()
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnSync As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents cbSyncMainContacts As CheckBox
    Friend WithEvents cbSyncRelatedProfiles As CheckBox
    Friend WithEvents tblProfileUpdateDate As TableLayoutPanel
    Friend WithEvents dteProfileLastUpdatedEnd As DateTimePicker
    Friend WithEvents dteProfileLastUpdatedStart As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents lblProfileUpdateDate As Label
    Friend WithEvents tblAffCodes As TableLayoutPanel
    Friend WithEvents lblAffCodeInstr As Label
    Friend WithEvents lblAffCodes As Label
    Friend WithEvents ddAffCodeSelector As ComboBox
    Friend WithEvents btnAffCodeAdd As Button
    Friend WithEvents lstAffCodes As ListBox
    Friend WithEvents lblMain As Label
    Friend WithEvents tblMain As TableLayoutPanel
End Class
