<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoterVoice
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAssocId = New System.Windows.Forms.TextBox()
        Me.txtApiKey = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkSyncMembers = New System.Windows.Forms.CheckBox()
        Me.chkSyncPrimaryRelations = New System.Windows.Forms.CheckBox()
        Me.chkSyncAffiliations = New System.Windows.Forms.CheckBox()
        Me.ddAffiliation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstAffiliations = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpAffiliations = New System.Windows.Forms.GroupBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkDoNotUpdateOffcials = New System.Windows.Forms.CheckBox()
        Me.grpAdditionalProfileFilter = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lstAdditionalProfiles = New System.Windows.Forms.ListBox()
        Me.chkAdditionalProfilesFilter = New System.Windows.Forms.CheckBox()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.chkAutoProfileAddressSync = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpAffiliations.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpAdditionalProfileFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Voter Voice Settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 33)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Association Id"
        '
        'txtAssocId
        '
        Me.txtAssocId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAssocId.Location = New System.Drawing.Point(82, 31)
        Me.txtAssocId.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtAssocId.Name = "txtAssocId"
        Me.txtAssocId.Size = New System.Drawing.Size(529, 20)
        Me.txtAssocId.TabIndex = 2
        '
        'txtApiKey
        '
        Me.txtApiKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApiKey.Location = New System.Drawing.Point(82, 54)
        Me.txtApiKey.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtApiKey.Name = "txtApiKey"
        Me.txtApiKey.Size = New System.Drawing.Size(529, 20)
        Me.txtApiKey.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 56)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Api Key"
        '
        'chkSyncMembers
        '
        Me.chkSyncMembers.AutoSize = True
        Me.chkSyncMembers.Location = New System.Drawing.Point(82, 99)
        Me.chkSyncMembers.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkSyncMembers.Name = "chkSyncMembers"
        Me.chkSyncMembers.Size = New System.Drawing.Size(96, 17)
        Me.chkSyncMembers.TabIndex = 5
        Me.chkSyncMembers.Text = "Sync Members"
        Me.chkSyncMembers.UseVisualStyleBackColor = True
        Me.chkSyncMembers.Visible = False
        '
        'chkSyncPrimaryRelations
        '
        Me.chkSyncPrimaryRelations.AutoSize = True
        Me.chkSyncPrimaryRelations.Location = New System.Drawing.Point(82, 121)
        Me.chkSyncPrimaryRelations.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkSyncPrimaryRelations.Name = "chkSyncPrimaryRelations"
        Me.chkSyncPrimaryRelations.Size = New System.Drawing.Size(175, 17)
        Me.chkSyncPrimaryRelations.TabIndex = 6
        Me.chkSyncPrimaryRelations.Text = "Sync Member Primary Relations"
        Me.chkSyncPrimaryRelations.UseVisualStyleBackColor = True
        Me.chkSyncPrimaryRelations.Visible = False
        '
        'chkSyncAffiliations
        '
        Me.chkSyncAffiliations.AutoSize = True
        Me.chkSyncAffiliations.Location = New System.Drawing.Point(82, 143)
        Me.chkSyncAffiliations.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkSyncAffiliations.Name = "chkSyncAffiliations"
        Me.chkSyncAffiliations.Size = New System.Drawing.Size(100, 17)
        Me.chkSyncAffiliations.TabIndex = 7
        Me.chkSyncAffiliations.Text = "Sync Affiliations"
        Me.chkSyncAffiliations.UseVisualStyleBackColor = True
        Me.chkSyncAffiliations.Visible = False
        '
        'ddAffiliation
        '
        Me.ddAffiliation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddAffiliation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAffiliation.FormattingEnabled = True
        Me.ddAffiliation.Location = New System.Drawing.Point(18, 41)
        Me.ddAffiliation.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ddAffiliation.Name = "ddAffiliation"
        Me.ddAffiliation.Size = New System.Drawing.Size(354, 21)
        Me.ddAffiliation.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Affiliations To Sync"
        '
        'lstAffiliations
        '
        Me.lstAffiliations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAffiliations.FormattingEnabled = True
        Me.lstAffiliations.Location = New System.Drawing.Point(19, 76)
        Me.lstAffiliations.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.lstAffiliations.Name = "lstAffiliations"
        Me.lstAffiliations.Size = New System.Drawing.Size(514, 134)
        Me.lstAffiliations.TabIndex = 10
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Location = New System.Drawing.Point(373, 40)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 23)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.AutoSize = True
        Me.btnRemove.Location = New System.Drawing.Point(429, 40)
        Me.btnRemove.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(102, 23)
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.Text = "Remove Selected"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.AutoSize = True
        Me.btnSave.Location = New System.Drawing.Point(9, 392)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 23)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(9, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(621, 444)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkAutoProfileAddressSync)
        Me.TabPage1.Controls.Add(Me.grpAffiliations)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnSave)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtAssocId)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtApiKey)
        Me.TabPage1.Controls.Add(Me.chkSyncMembers)
        Me.TabPage1.Controls.Add(Me.chkSyncPrimaryRelations)
        Me.TabPage1.Controls.Add(Me.chkSyncAffiliations)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage1.Size = New System.Drawing.Size(613, 418)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Voter Voice Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpAffiliations
        '
        Me.grpAffiliations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAffiliations.AutoSize = True
        Me.grpAffiliations.Controls.Add(Me.Label4)
        Me.grpAffiliations.Controls.Add(Me.ddAffiliation)
        Me.grpAffiliations.Controls.Add(Me.lstAffiliations)
        Me.grpAffiliations.Controls.Add(Me.btnAdd)
        Me.grpAffiliations.Controls.Add(Me.btnRemove)
        Me.grpAffiliations.Enabled = False
        Me.grpAffiliations.Location = New System.Drawing.Point(73, 162)
        Me.grpAffiliations.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpAffiliations.Name = "grpAffiliations"
        Me.grpAffiliations.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpAffiliations.Size = New System.Drawing.Size(536, 223)
        Me.grpAffiliations.TabIndex = 14
        Me.grpAffiliations.TabStop = False
        Me.grpAffiliations.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkDoNotUpdateOffcials)
        Me.TabPage2.Controls.Add(Me.grpAdditionalProfileFilter)
        Me.TabPage2.Controls.Add(Me.chkAdditionalProfilesFilter)
        Me.TabPage2.Controls.Add(Me.btnSync)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtEmail)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(543, 332)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Manual Sync"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkDoNotUpdateOffcials
        '
        Me.chkDoNotUpdateOffcials.AutoSize = True
        Me.chkDoNotUpdateOffcials.Location = New System.Drawing.Point(94, 64)
        Me.chkDoNotUpdateOffcials.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkDoNotUpdateOffcials.Name = "chkDoNotUpdateOffcials"
        Me.chkDoNotUpdateOffcials.Size = New System.Drawing.Size(132, 17)
        Me.chkDoNotUpdateOffcials.TabIndex = 10
        Me.chkDoNotUpdateOffcials.Text = "Do not update officials"
        Me.chkDoNotUpdateOffcials.UseVisualStyleBackColor = True
        '
        'grpAdditionalProfileFilter
        '
        Me.grpAdditionalProfileFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAdditionalProfileFilter.Controls.Add(Me.Button1)
        Me.grpAdditionalProfileFilter.Controls.Add(Me.lstAdditionalProfiles)
        Me.grpAdditionalProfileFilter.Enabled = False
        Me.grpAdditionalProfileFilter.Location = New System.Drawing.Point(94, 109)
        Me.grpAdditionalProfileFilter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpAdditionalProfileFilter.Name = "grpAdditionalProfileFilter"
        Me.grpAdditionalProfileFilter.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grpAdditionalProfileFilter.Size = New System.Drawing.Size(435, 197)
        Me.grpAdditionalProfileFilter.TabIndex = 9
        Me.grpAdditionalProfileFilter.TabStop = False
        Me.grpAdditionalProfileFilter.Text = "Additional ProfileIds To Filter For"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Location = New System.Drawing.Point(4, 17)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(199, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Select Additional Profiles To Filter For"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lstAdditionalProfiles
        '
        Me.lstAdditionalProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAdditionalProfiles.FormattingEnabled = True
        Me.lstAdditionalProfiles.Location = New System.Drawing.Point(4, 41)
        Me.lstAdditionalProfiles.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.lstAdditionalProfiles.Name = "lstAdditionalProfiles"
        Me.lstAdditionalProfiles.Size = New System.Drawing.Size(427, 147)
        Me.lstAdditionalProfiles.TabIndex = 8
        '
        'chkAdditionalProfilesFilter
        '
        Me.chkAdditionalProfilesFilter.AutoSize = True
        Me.chkAdditionalProfilesFilter.Location = New System.Drawing.Point(94, 87)
        Me.chkAdditionalProfilesFilter.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkAdditionalProfilesFilter.Name = "chkAdditionalProfilesFilter"
        Me.chkAdditionalProfilesFilter.Size = New System.Drawing.Size(308, 17)
        Me.chkAdditionalProfilesFilter.TabIndex = 6
        Me.chkAdditionalProfilesFilter.Text = "Add additional profileId filter (in addition to the settings filters)"
        Me.chkAdditionalProfilesFilter.UseVisualStyleBackColor = True
        '
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSync.AutoSize = True
        Me.btnSync.Location = New System.Drawing.Point(94, 305)
        Me.btnSync.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(78, 23)
        Me.btnSync.TabIndex = 5
        Me.btnSync.Text = "Sync Profiles"
        Me.btnSync.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 44)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Notify Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 14)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(205, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Manually Sync Voter Voice Profiles"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(94, 41)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(436, 20)
        Me.txtEmail.TabIndex = 0
        '
        'chkAutoProfileAddressSync
        '
        Me.chkAutoProfileAddressSync.AutoSize = True
        Me.chkAutoProfileAddressSync.Location = New System.Drawing.Point(82, 78)
        Me.chkAutoProfileAddressSync.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAutoProfileAddressSync.Name = "chkAutoProfileAddressSync"
        Me.chkAutoProfileAddressSync.Size = New System.Drawing.Size(352, 17)
        Me.chkAutoProfileAddressSync.TabIndex = 15
        Me.chkAutoProfileAddressSync.Text = "Update VoterVoice profile data automatically for all profiles each night"
        Me.chkAutoProfileAddressSync.UseVisualStyleBackColor = True
        '
        'frmVoterVoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(639, 463)
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmVoterVoice"
        Me.Text = "Voter Voice"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpAffiliations.ResumeLayout(False)
        Me.grpAffiliations.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpAdditionalProfileFilter.ResumeLayout(False)
        Me.grpAdditionalProfileFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtAssocId As TextBox
    Friend WithEvents txtApiKey As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents chkSyncMembers As CheckBox
    Friend WithEvents chkSyncPrimaryRelations As CheckBox
    Friend WithEvents chkSyncAffiliations As CheckBox
    Friend WithEvents ddAffiliation As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lstAffiliations As ListBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnRemove As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents grpAffiliations As GroupBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents btnSync As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents grpAdditionalProfileFilter As GroupBox
    Friend WithEvents Button1 As Button
    Friend WithEvents lstAdditionalProfiles As ListBox
    Friend WithEvents chkAdditionalProfilesFilter As CheckBox
    Friend WithEvents chkDoNotUpdateOffcials As CheckBox
    Friend WithEvents chkAutoProfileAddressSync As CheckBox
End Class
