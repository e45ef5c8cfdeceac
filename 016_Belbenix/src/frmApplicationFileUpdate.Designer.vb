<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApplicationFileUpdate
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
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnChangeFolder = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.ddFileVersion = New System.Windows.Forms.ComboBox()
        Me.dgFiles = New System.Windows.Forms.DataGridView()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Application Files:"
        '
        'btnChangeFolder
        '
        Me.btnChangeFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeFolder.AutoSize = True
        Me.btnChangeFolder.Location = New System.Drawing.Point(480, 41)
        Me.btnChangeFolder.Name = "btnChangeFolder"
        Me.btnChangeFolder.Size = New System.Drawing.Size(40, 28)
        Me.btnChangeFolder.TabIndex = 2
        Me.btnChangeFolder.Text = "..."
        Me.btnChangeFolder.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Folder To Save Files To:"
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolder.Location = New System.Drawing.Point(15, 43)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(459, 26)
        Me.txtFolder.TabIndex = 4
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.AutoSize = True
        Me.btnUpdate.Location = New System.Drawing.Point(12, 375)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(129, 28)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "Download Files"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'ddFileVersion
        '
        Me.ddFileVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddFileVersion.FormattingEnabled = True
        Me.ddFileVersion.Items.AddRange(New Object() {"Release", "Beta", "Alpha"})
        Me.ddFileVersion.Location = New System.Drawing.Point(365, 84)
        Me.ddFileVersion.Name = "ddFileVersion"
        Me.ddFileVersion.Size = New System.Drawing.Size(155, 26)
        Me.ddFileVersion.TabIndex = 6
        '
        'dgFiles
        '
        Me.dgFiles.AllowUserToAddRows = False
        Me.dgFiles.AllowUserToDeleteRows = False
        Me.dgFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFiles.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgFiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FileName, Me.Version, Me.FileSize})
        Me.dgFiles.Location = New System.Drawing.Point(12, 123)
        Me.dgFiles.MultiSelect = False
        Me.dgFiles.Name = "dgFiles"
        Me.dgFiles.ReadOnly = True
        Me.dgFiles.RowHeadersVisible = False
        Me.dgFiles.RowTemplate.Height = 24
        Me.dgFiles.Size = New System.Drawing.Size(508, 246)
        Me.dgFiles.TabIndex = 7
        Me.dgFiles.AutoGenerateColumns = False
        '
        'FileName
        '
        Me.FileName.DataPropertyName = "FileName"
        Me.FileName.FillWeight = 50.0!
        Me.FileName.HeaderText = "File Name"
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        '
        'Version
        '
        Me.Version.DataPropertyName = "VersionFull"
        Me.Version.FillWeight = 50.0!
        Me.Version.HeaderText = "Version"
        Me.Version.Name = "Version"
        Me.Version.ReadOnly = True
        '
        'FileSize
        '
        Me.FileSize.DataPropertyName = "FileSize"
        Me.FileSize.HeaderText = "File Size"
        Me.FileSize.Name = "FileSize"
        Me.FileSize.ReadOnly = True
        '
        'frmApplicationFileUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(532, 410)
        Me.Controls.Add(Me.dgFiles)
        Me.Controls.Add(Me.ddFileVersion)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnChangeFolder)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmApplicationFileUpdate"
        Me.Text = "Application File Update"
        CType(Me.dgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents btnChangeFolder As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txtFolder As TextBox
    Friend WithEvents btnUpdate As Button
    Friend WithEvents ddFileVersion As ComboBox
    Friend WithEvents dgFiles As DataGridView
    Friend WithEvents FileName As DataGridViewTextBoxColumn
    Friend WithEvents Version As DataGridViewTextBoxColumn
    Friend WithEvents FileSize As DataGridViewTextBoxColumn
End Class
