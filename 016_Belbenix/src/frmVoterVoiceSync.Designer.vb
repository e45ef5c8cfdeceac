<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoterVoiceSync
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
        Me.rdoDateChangedSync = New System.Windows.Forms.RadioButton
        Me.grpAdditionalProfileFilter = New System.Windows.Forms.GroupBox
        Me.tblManualProfiles = New System.Windows.Forms.TableLayoutPanel
        Me.lstAdditionalProfiles = New System.Windows.Forms.ListBox
        Me.btnSelectProfiles = New System.Windows.Forms.Button
        Me.rdoFullSync = New System.Windows.Forms.RadioButton
        Me.btnSync = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.pnlPopulateVoterVoiceDateContainer = New System.Windows.Forms.FlowLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblLastUpdated = New System.Windows.Forms.Label
        Me.rdoSelectedSync = New System.Windows.Forms.RadioButton
        Me.chkInactivateUnselected = New System.Windows.Forms.CheckBox
        Me.grpAdditionalProfileFilter.SuspendLayout()
        Me.tblManualProfiles.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.pnlPopulateVoterVoiceDateContainer.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdoDateChangedSync
        '
        Me.rdoDateChangedSync.AutoSize = True
        Me.rdoDateChangedSync.Checked = True
        Me.rdoDateChangedSync.Location = New System.Drawing.Point(2, 0)
        Me.rdoDateChangedSync.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.rdoDateChangedSync.Name = "rdoDateChangedSync"
        Me.rdoDateChangedSync.Size = New System.Drawing.Size(388, 17)
        Me.rdoDateChangedSync.TabIndex = 0
        Me.rdoDateChangedSync.TabStop = True
        Me.rdoDateChangedSync.Text = "Populate Voter Voice Data for profiles that have been created/change since:"
        Me.rdoDateChangedSync.UseVisualStyleBackColor = False
        '
        'grpAdditionalProfileFilter
        '
        Me.grpAdditionalProfileFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAdditionalProfileFilter.Controls.Add(Me.tblManualProfiles)
        Me.grpAdditionalProfileFilter.Enabled = False
        Me.grpAdditionalProfileFilter.Location = New System.Drawing.Point(68, 139)
        Me.grpAdditionalProfileFilter.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAdditionalProfileFilter.Name = "grpAdditionalProfileFilter"
        Me.grpAdditionalProfileFilter.Padding = New System.Windows.Forms.Padding(4)
        Me.grpAdditionalProfileFilter.Size = New System.Drawing.Size(508, 214)
        Me.grpAdditionalProfileFilter.TabIndex = 16
        Me.grpAdditionalProfileFilter.TabStop = False
        Me.grpAdditionalProfileFilter.Text = "Profiles"
        '
        'tblManualProfiles
        '
        Me.tblManualProfiles.ColumnCount = 1
        Me.tblManualProfiles.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblManualProfiles.Controls.Add(Me.lstAdditionalProfiles, 0, 1)
        Me.tblManualProfiles.Controls.Add(Me.btnSelectProfiles, 0, 0)
        Me.tblManualProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblManualProfiles.Location = New System.Drawing.Point(4, 17)
        Me.tblManualProfiles.Margin = New System.Windows.Forms.Padding(0)
        Me.tblManualProfiles.Name = "tblManualProfiles"
        Me.tblManualProfiles.RowCount = 2
        Me.tblManualProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblManualProfiles.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblManualProfiles.Size = New System.Drawing.Size(500, 193)
        Me.tblManualProfiles.TabIndex = 20
        '
        'lstAdditionalProfiles
        '
        Me.lstAdditionalProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAdditionalProfiles.FormattingEnabled = True
        Me.lstAdditionalProfiles.Location = New System.Drawing.Point(2, 33)
        Me.lstAdditionalProfiles.Margin = New System.Windows.Forms.Padding(2)
        Me.lstAdditionalProfiles.Name = "lstAdditionalProfiles"
        Me.lstAdditionalProfiles.Size = New System.Drawing.Size(496, 158)
        Me.lstAdditionalProfiles.TabIndex = 1
        '
        'btnSelectProfiles
        '
        Me.btnSelectProfiles.AutoSize = True
        Me.btnSelectProfiles.Location = New System.Drawing.Point(2, 2)
        Me.btnSelectProfiles.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSelectProfiles.Name = "btnSelectProfiles"
        Me.btnSelectProfiles.Size = New System.Drawing.Size(108, 27)
        Me.btnSelectProfiles.TabIndex = 0
        Me.btnSelectProfiles.Text = "Select Profiles"
        Me.btnSelectProfiles.UseVisualStyleBackColor = True
        '
        'rdoFullSync
        '
        Me.rdoFullSync.AutoSize = True
        Me.rdoFullSync.Location = New System.Drawing.Point(68, 78)
        Me.rdoFullSync.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoFullSync.Name = "rdoFullSync"
        Me.rdoFullSync.Size = New System.Drawing.Size(238, 17)
        Me.rdoFullSync.TabIndex = 0
        Me.rdoFullSync.Text = "Run full Voter Voice sync for selected profiles"
        Me.rdoFullSync.UseVisualStyleBackColor = True
        '
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSync.AutoSize = True
        Me.btnSync.Location = New System.Drawing.Point(2, 2)
        Me.btnSync.Margin = New System.Windows.Forms.Padding(2, 2, 2, 15)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(78, 27)
        Me.btnSync.TabIndex = 0
        Me.btnSync.Text = "Sync Profiles"
        Me.btnSync.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 36)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Notify Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tblMain.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 8)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 8, 2, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Manually Sync Voter Voice Profiles"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(68, 33)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(508, 20)
        Me.txtEmail.TabIndex = 0
        '
        'dteStartDate
        '
        Me.dteStartDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.dteStartDate.CustomFormat = ""
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(390, 0)
        Me.dteStartDate.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(92, 20)
        Me.dteStartDate.TabIndex = 1
        '
        'tblMain
        '
        Me.tblMain.AutoScroll = True
        Me.tblMain.AutoSize = True
        Me.tblMain.ColumnCount = 2
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.Label6, 0, 1)
        Me.tblMain.Controls.Add(Me.Label5, 0, 0)
        Me.tblMain.Controls.Add(Me.grpAdditionalProfileFilter, 1, 6)
        Me.tblMain.Controls.Add(Me.pnlPopulateVoterVoiceDateContainer, 1, 2)
        Me.tblMain.Controls.Add(Me.txtEmail, 1, 1)
        Me.tblMain.Controls.Add(Me.TableLayoutPanel1, 1, 7)
        Me.tblMain.Controls.Add(Me.rdoSelectedSync, 1, 4)
        Me.tblMain.Controls.Add(Me.rdoFullSync, 1, 3)
        Me.tblMain.Controls.Add(Me.chkInactivateUnselected, 1, 5)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 0)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.tblMain.RowCount = 8
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.Size = New System.Drawing.Size(593, 403)
        Me.tblMain.TabIndex = 20
        '
        'pnlPopulateVoterVoiceDateContainer
        '
        Me.pnlPopulateVoterVoiceDateContainer.AutoSize = True
        Me.pnlPopulateVoterVoiceDateContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlPopulateVoterVoiceDateContainer.Controls.Add(Me.rdoDateChangedSync)
        Me.pnlPopulateVoterVoiceDateContainer.Controls.Add(Me.dteStartDate)
        Me.pnlPopulateVoterVoiceDateContainer.Location = New System.Drawing.Point(66, 56)
        Me.pnlPopulateVoterVoiceDateContainer.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.pnlPopulateVoterVoiceDateContainer.Name = "pnlPopulateVoterVoiceDateContainer"
        Me.pnlPopulateVoterVoiceDateContainer.Size = New System.Drawing.Size(484, 20)
        Me.pnlPopulateVoterVoiceDateContainer.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSync, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLastUpdated, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(68, 357)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(508, 44)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'lblLastUpdated
        '
        Me.lblLastUpdated.AutoSize = True
        Me.lblLastUpdated.Location = New System.Drawing.Point(114, 0)
        Me.lblLastUpdated.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblLastUpdated.Name = "lblLastUpdated"
        Me.lblLastUpdated.Size = New System.Drawing.Size(190, 13)
        Me.lblLastUpdated.TabIndex = 1
        Me.lblLastUpdated.Text = "Voter Voice Profile Data Last Updated "
        Me.lblLastUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoSelectedSync
        '
        Me.rdoSelectedSync.AutoSize = True
        Me.rdoSelectedSync.Location = New System.Drawing.Point(68, 99)
        Me.rdoSelectedSync.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSelectedSync.Name = "rdoSelectedSync"
        Me.rdoSelectedSync.Size = New System.Drawing.Size(198, 16)
        Me.rdoSelectedSync.TabIndex = 0
        Me.rdoSelectedSync.Text = "Push selected profiles to Voter Voice"
        Me.rdoSelectedSync.UseVisualStyleBackColor = True
        '
        'chkInactivateUnselected
        '
        Me.chkInactivateUnselected.AutoSize = True
        Me.chkInactivateUnselected.Location = New System.Drawing.Point(106, 120)
        Me.chkInactivateUnselected.Margin = New System.Windows.Forms.Padding(40, 3, 3, 2)
        Me.chkInactivateUnselected.Name = "chkInactivateUnselected"
        Me.chkInactivateUnselected.Size = New System.Drawing.Size(411, 15)
        Me.chkInactivateUnselected.TabIndex = 3
        Me.chkInactivateUnselected.Text = "Inactivate VoterVoice contacts that are not included in the profiles selected bel" & _
            "ow"
        Me.chkInactivateUnselected.UseVisualStyleBackColor = True
        '
        'frmVoterVoiceSync
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 403)
        Me.Controls.Add(Me.tblMain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmVoterVoiceSync"
        Me.Text = "VoterVoice Sync"
        Me.grpAdditionalProfileFilter.ResumeLayout(False)
        Me.tblManualProfiles.ResumeLayout(False)
        Me.tblManualProfiles.PerformLayout()
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.pnlPopulateVoterVoiceDateContainer.ResumeLayout(False)
        Me.pnlPopulateVoterVoiceDateContainer.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdoDateChangedSync As System.Windows.Forms.RadioButton
    Friend WithEvents grpAdditionalProfileFilter As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectProfiles As System.Windows.Forms.Button
    Friend WithEvents lstAdditionalProfiles As System.Windows.Forms.ListBox
    Friend WithEvents rdoFullSync As System.Windows.Forms.RadioButton
    Friend WithEvents btnSync As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblManualProfiles As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblLastUpdated As System.Windows.Forms.Label
    Friend WithEvents rdoSelectedSync As System.Windows.Forms.RadioButton
    Friend WithEvents chkInactivateUnselected As System.Windows.Forms.CheckBox
    Friend WithEvents pnlPopulateVoterVoiceDateContainer As System.Windows.Forms.FlowLayoutPanel
End Class
