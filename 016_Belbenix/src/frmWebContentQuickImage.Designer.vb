<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebContentQuickImage
    Inherits Belbenix.WC_WindowsForm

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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkInternal = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.ddReferralType = New System.Windows.Forms.ComboBox
        Me.cmdSaveImage = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.ddContentType = New System.Windows.Forms.ComboBox
        Me.DsWebContentType1 = New Belbenix.dsWebContentType
        Me.txtImageTitle = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdImageFileLookUp = New System.Windows.Forms.Button
        Me.txtImagePath = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ReferralTypeLabel = New System.Windows.Forms.Label
        Me.GroupBox5.SuspendLayout()
        CType(Me.DsWebContentType1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReferralTypeLabel
        '
        Me.ReferralTypeLabel.AutoSize = True
        Me.ReferralTypeLabel.Location = New System.Drawing.Point(9, 146)
        Me.ReferralTypeLabel.Name = "ReferralTypeLabel"
        Me.ReferralTypeLabel.Size = New System.Drawing.Size(160, 14)
        Me.ReferralTypeLabel.TabIndex = 18
        Me.ReferralTypeLabel.Text = "Referral Type (optional):"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkInternal)
        Me.GroupBox5.Controls.Add(Me.cmdCancel)
        Me.GroupBox5.Controls.Add(Me.ddReferralType)
        Me.GroupBox5.Controls.Add(Me.cmdSaveImage)
        Me.GroupBox5.Controls.Add(Me.ReferralTypeLabel)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.ddContentType)
        Me.GroupBox5.Controls.Add(Me.txtImageTitle)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.cmdImageFileLookUp)
        Me.GroupBox5.Controls.Add(Me.txtImagePath)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(428, 228)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Image:"
        '
        'chkInternal
        '
        Me.chkInternal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInternal.AutoSize = True
        Me.chkInternal.Location = New System.Drawing.Point(291, 194)
        Me.chkInternal.Name = "chkInternal"
        Me.chkInternal.Size = New System.Drawing.Size(131, 18)
        Me.chkInternal.TabIndex = 20
        Me.chkInternal.Text = "Internal Content"
        Me.chkInternal.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(110, 191)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ddReferralType
        '
        Me.ddReferralType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddReferralType.FormattingEnabled = True
        Me.ddReferralType.Location = New System.Drawing.Point(12, 163)
        Me.ddReferralType.Name = "ddReferralType"
        Me.ddReferralType.Size = New System.Drawing.Size(410, 22)
        Me.ddReferralType.TabIndex = 3
        '
        'cmdSaveImage
        '
        Me.cmdSaveImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveImage.Location = New System.Drawing.Point(12, 191)
        Me.cmdSaveImage.Name = "cmdSaveImage"
        Me.cmdSaveImage.Size = New System.Drawing.Size(92, 23)
        Me.cmdSaveImage.TabIndex = 4
        Me.cmdSaveImage.Text = "Save Image"
        Me.cmdSaveImage.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Content Type:"
        '
        'ddContentType
        '
        Me.ddContentType.DataSource = Me.DsWebContentType1
        Me.ddContentType.DisplayMember = "WebContentType.ContentType"
        Me.ddContentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddContentType.FormattingEnabled = True
        Me.ddContentType.Location = New System.Drawing.Point(12, 121)
        Me.ddContentType.Name = "ddContentType"
        Me.ddContentType.Size = New System.Drawing.Size(410, 22)
        Me.ddContentType.TabIndex = 2
        Me.ddContentType.ValueMember = "WebContentType.ContentTypeID"
        '
        'DsWebContentType1
        '
        Me.DsWebContentType1.DataSetName = "dsWebContentType"
        Me.DsWebContentType1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtImageTitle
        '
        Me.txtImageTitle.Location = New System.Drawing.Point(12, 79)
        Me.txtImageTitle.Name = "txtImageTitle"
        Me.txtImageTitle.Size = New System.Drawing.Size(410, 22)
        Me.txtImageTitle.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(256, 14)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Image Title (ex. My Organization Logo):"
        '
        'cmdImageFileLookUp
        '
        Me.cmdImageFileLookUp.Location = New System.Drawing.Point(389, 35)
        Me.cmdImageFileLookUp.Name = "cmdImageFileLookUp"
        Me.cmdImageFileLookUp.Size = New System.Drawing.Size(33, 23)
        Me.cmdImageFileLookUp.TabIndex = 2
        Me.cmdImageFileLookUp.Text = "..."
        Me.cmdImageFileLookUp.UseVisualStyleBackColor = True
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(12, 35)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(376, 22)
        Me.txtImagePath.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 14)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Image Local Path:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmWebContentQuickImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 249)
        Me.Controls.Add(Me.GroupBox5)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebContentQuickImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Web Content Image"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.DsWebContentType1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ddReferralType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSaveImage As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddContentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtImageTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdImageFileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DsWebContentType1 As Belbenix.dsWebContentType
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkInternal As System.Windows.Forms.CheckBox
    Friend WithEvents ReferralTypeLabel As System.Windows.Forms.Label
End Class
