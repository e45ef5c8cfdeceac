<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdCampaignOrderImplementation
    Inherits WC_WindowsForm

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
        Me.chkMemberContact = New System.Windows.Forms.CheckBox()
        Me.chkWaitingOnCreative = New System.Windows.Forms.CheckBox()
        Me.chkCreativeDevelopment = New System.Windows.Forms.CheckBox()
        Me.chkWaitingOnApproval = New System.Windows.Forms.CheckBox()
        Me.chkAdLive = New System.Windows.Forms.CheckBox()
        Me.chkWaitingOnTechSupport = New System.Windows.Forms.CheckBox()
        Me.chkCompleted = New System.Windows.Forms.CheckBox()
        Me.dteDateCompleted = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddCompletedBy = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteDateLastFollowUp = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFollowUpCount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkMemberContact
        '
        Me.chkMemberContact.AutoSize = True
        Me.chkMemberContact.Location = New System.Drawing.Point(13, 47)
        Me.chkMemberContact.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkMemberContact.Name = "chkMemberContact"
        Me.chkMemberContact.Size = New System.Drawing.Size(129, 18)
        Me.chkMemberContact.TabIndex = 0
        Me.chkMemberContact.Text = "Member Contact"
        Me.chkMemberContact.UseVisualStyleBackColor = True
        '
        'chkWaitingOnCreative
        '
        Me.chkWaitingOnCreative.AutoSize = True
        Me.chkWaitingOnCreative.Location = New System.Drawing.Point(13, 72)
        Me.chkWaitingOnCreative.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkWaitingOnCreative.Name = "chkWaitingOnCreative"
        Me.chkWaitingOnCreative.Size = New System.Drawing.Size(153, 18)
        Me.chkWaitingOnCreative.TabIndex = 1
        Me.chkWaitingOnCreative.Text = "Waiting On Creative"
        Me.chkWaitingOnCreative.UseVisualStyleBackColor = True
        '
        'chkCreativeDevelopment
        '
        Me.chkCreativeDevelopment.AutoSize = True
        Me.chkCreativeDevelopment.Location = New System.Drawing.Point(13, 98)
        Me.chkCreativeDevelopment.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkCreativeDevelopment.Name = "chkCreativeDevelopment"
        Me.chkCreativeDevelopment.Size = New System.Drawing.Size(166, 18)
        Me.chkCreativeDevelopment.TabIndex = 2
        Me.chkCreativeDevelopment.Text = "Creative Development"
        Me.chkCreativeDevelopment.UseVisualStyleBackColor = True
        '
        'chkWaitingOnApproval
        '
        Me.chkWaitingOnApproval.AutoSize = True
        Me.chkWaitingOnApproval.Location = New System.Drawing.Point(218, 47)
        Me.chkWaitingOnApproval.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkWaitingOnApproval.Name = "chkWaitingOnApproval"
        Me.chkWaitingOnApproval.Size = New System.Drawing.Size(155, 18)
        Me.chkWaitingOnApproval.TabIndex = 3
        Me.chkWaitingOnApproval.Text = "Waiting On Approval"
        Me.chkWaitingOnApproval.UseVisualStyleBackColor = True
        '
        'chkAdLive
        '
        Me.chkAdLive.AutoSize = True
        Me.chkAdLive.Location = New System.Drawing.Point(218, 72)
        Me.chkAdLive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkAdLive.Name = "chkAdLive"
        Me.chkAdLive.Size = New System.Drawing.Size(71, 18)
        Me.chkAdLive.TabIndex = 4
        Me.chkAdLive.Text = "Ad Live"
        Me.chkAdLive.UseVisualStyleBackColor = True
        '
        'chkWaitingOnTechSupport
        '
        Me.chkWaitingOnTechSupport.AutoSize = True
        Me.chkWaitingOnTechSupport.Location = New System.Drawing.Point(218, 97)
        Me.chkWaitingOnTechSupport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkWaitingOnTechSupport.Name = "chkWaitingOnTechSupport"
        Me.chkWaitingOnTechSupport.Size = New System.Drawing.Size(183, 18)
        Me.chkWaitingOnTechSupport.TabIndex = 5
        Me.chkWaitingOnTechSupport.Text = "Waiting On Tech Support"
        Me.chkWaitingOnTechSupport.UseVisualStyleBackColor = True
        '
        'chkCompleted
        '
        Me.chkCompleted.AutoSize = True
        Me.chkCompleted.Location = New System.Drawing.Point(14, 309)
        Me.chkCompleted.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.Size = New System.Drawing.Size(94, 18)
        Me.chkCompleted.TabIndex = 6
        Me.chkCompleted.Text = "Completed"
        Me.chkCompleted.UseVisualStyleBackColor = True
        '
        'dteDateCompleted
        '
        Me.dteDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateCompleted.Location = New System.Drawing.Point(131, 23)
        Me.dteDateCompleted.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dteDateCompleted.Name = "dteDateCompleted"
        Me.dteDateCompleted.Size = New System.Drawing.Size(124, 22)
        Me.dteDateCompleted.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Date Completed:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 14)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Completed By:"
        '
        'ddCompletedBy
        '
        Me.ddCompletedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCompletedBy.FormattingEnabled = True
        Me.ddCompletedBy.Location = New System.Drawing.Point(131, 51)
        Me.ddCompletedBy.Name = "ddCompletedBy"
        Me.ddCompletedBy.Size = New System.Drawing.Size(235, 22)
        Me.ddCompletedBy.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ddCompletedBy)
        Me.GroupBox1.Controls.Add(Me.dteDateCompleted)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(128, 309)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 85)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Completed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Date of Last Follow Up:"
        '
        'dteDateLastFollowUp
        '
        Me.dteDateLastFollowUp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateLastFollowUp.Location = New System.Drawing.Point(170, 122)
        Me.dteDateLastFollowUp.Name = "dteDateLastFollowUp"
        Me.dteDateLastFollowUp.Size = New System.Drawing.Size(124, 22)
        Me.dteDateLastFollowUp.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 14)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "# of Follow Ups:"
        '
        'txtFollowUpCount
        '
        Me.txtFollowUpCount.Location = New System.Drawing.Point(127, 150)
        Me.txtFollowUpCount.Name = "txtFollowUpCount"
        Me.txtFollowUpCount.Size = New System.Drawing.Size(65, 22)
        Me.txtFollowUpCount.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(580, 23)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Ad Campaign Order Implementation Project Pipeline"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(463, 405)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(544, 405)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 181)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 14)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(65, 178)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(553, 125)
        Me.txtNotes.TabIndex = 20
        '
        'frmAdCampaignOrderImplementation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 440)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFollowUpCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dteDateLastFollowUp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkCompleted)
        Me.Controls.Add(Me.chkWaitingOnTechSupport)
        Me.Controls.Add(Me.chkAdLive)
        Me.Controls.Add(Me.chkWaitingOnApproval)
        Me.Controls.Add(Me.chkCreativeDevelopment)
        Me.Controls.Add(Me.chkWaitingOnCreative)
        Me.Controls.Add(Me.chkMemberContact)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmAdCampaignOrderImplementation"
        Me.Text = "Ad Campaign Order Implementation Project Pipeline"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkMemberContact As System.Windows.Forms.CheckBox
    Friend WithEvents chkWaitingOnCreative As System.Windows.Forms.CheckBox
    Friend WithEvents chkCreativeDevelopment As System.Windows.Forms.CheckBox
    Friend WithEvents chkWaitingOnApproval As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdLive As System.Windows.Forms.CheckBox
    Friend WithEvents chkWaitingOnTechSupport As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents dteDateCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddCompletedBy As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteDateLastFollowUp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFollowUpCount As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
End Class
