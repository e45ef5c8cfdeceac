<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucIndividualsProfileType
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chklstOtherAssociations = New System.Windows.Forms.CheckedListBox()
        Me.chklstProfileDesignations = New System.Windows.Forms.CheckedListBox()
        Me.lblDateEnteredIndustry = New System.Windows.Forms.Label()
        Me.txtNickName = New System.Windows.Forms.TextBox()
        Me.dteDateEnteredIndustry = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(284, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Other Associations:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(281, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Designations:"
        '
        'chklstOtherAssociations
        '
        Me.chklstOtherAssociations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chklstOtherAssociations.BackColor = System.Drawing.SystemColors.Control
        Me.chklstOtherAssociations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chklstOtherAssociations.CheckOnClick = True
        Me.chklstOtherAssociations.FormattingEnabled = True
        Me.chklstOtherAssociations.Location = New System.Drawing.Point(6, 29)
        Me.chklstOtherAssociations.Name = "chklstOtherAssociations"
        Me.chklstOtherAssociations.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.chklstOtherAssociations.Size = New System.Drawing.Size(348, 221)
        Me.chklstOtherAssociations.TabIndex = 13
        '
        'chklstProfileDesignations
        '
        Me.chklstProfileDesignations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chklstProfileDesignations.BackColor = System.Drawing.SystemColors.Control
        Me.chklstProfileDesignations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.chklstProfileDesignations.CheckOnClick = True
        Me.chklstProfileDesignations.FormattingEnabled = True
        Me.chklstProfileDesignations.Location = New System.Drawing.Point(3, 29)
        Me.chklstProfileDesignations.Name = "chklstProfileDesignations"
        Me.chklstProfileDesignations.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.chklstProfileDesignations.Size = New System.Drawing.Size(328, 221)
        Me.chklstProfileDesignations.TabIndex = 12
        '
        'lblDateEnteredIndustry
        '
        Me.lblDateEnteredIndustry.Location = New System.Drawing.Point(13, 19)
        Me.lblDateEnteredIndustry.Name = "lblDateEnteredIndustry"
        Me.lblDateEnteredIndustry.Size = New System.Drawing.Size(284, 17)
        Me.lblDateEnteredIndustry.TabIndex = 10
        Me.lblDateEnteredIndustry.Text = "Date Entered Industry:"
        '
        'txtNickName
        '
        Me.txtNickName.Location = New System.Drawing.Point(13, 93)
        Me.txtNickName.Name = "txtNickName"
        Me.txtNickName.Size = New System.Drawing.Size(333, 22)
        Me.txtNickName.TabIndex = 9
        '
        'dteDateEnteredIndustry
        '
        Me.dteDateEnteredIndustry.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateEnteredIndustry.Location = New System.Drawing.Point(16, 39)
        Me.dteDateEnteredIndustry.Name = "dteDateEnteredIndustry"
        Me.dteDateEnteredIndustry.Size = New System.Drawing.Size(132, 22)
        Me.dteDateEnteredIndustry.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Nickname:"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(13, 121)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chklstProfileDesignations)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chklstOtherAssociations)
        Me.SplitContainer1.Size = New System.Drawing.Size(699, 268)
        Me.SplitContainer1.SplitterDistance = 336
        Me.SplitContainer1.TabIndex = 17
        '
        'ucIndividualsProfileType
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDateEnteredIndustry)
        Me.Controls.Add(Me.txtNickName)
        Me.Controls.Add(Me.dteDateEnteredIndustry)
        Me.Name = "ucIndividualsProfileType"
        Me.Size = New System.Drawing.Size(730, 410)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chklstOtherAssociations As System.Windows.Forms.CheckedListBox
    Friend WithEvents chklstProfileDesignations As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblDateEnteredIndustry As System.Windows.Forms.Label
    Friend WithEvents txtNickName As System.Windows.Forms.TextBox
    Friend WithEvents dteDateEnteredIndustry As System.Windows.Forms.DateTimePicker

End Class
