<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebServiceAccess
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
        Me.components = New System.ComponentModel.Container()
        Me.dgData = New System.Windows.Forms.DataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UsernameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PassKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSelectRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebServiceExternalUsersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsWebServiceExternalUsers = New Belbenix.dsWebServiceExternalUsers()
        Me.WebServiceExternalUsersTableAdapter = New Belbenix.dsWebServiceExternalUsersTableAdapters.WebServiceExternalUsersTableAdapter()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.WebServiceExternalUsersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsWebServiceExternalUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgData
        '
        Me.dgData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgData.AutoGenerateColumns = False
        Me.dgData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.UsernameDataGridViewTextBoxColumn, Me.PassKeyDataGridViewTextBoxColumn})
        Me.dgData.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgData.DataSource = Me.WebServiceExternalUsersBindingSource
        Me.dgData.Location = New System.Drawing.Point(16, 34)
        Me.dgData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgData.Name = "dgData"
        Me.dgData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgData.Size = New System.Drawing.Size(559, 257)
        Me.dgData.TabIndex = 0
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Visible = False
        Me.IDDataGridViewTextBoxColumn.Width = 75
        '
        'UsernameDataGridViewTextBoxColumn
        '
        Me.UsernameDataGridViewTextBoxColumn.DataPropertyName = "Username"
        Me.UsernameDataGridViewTextBoxColumn.HeaderText = "Username"
        Me.UsernameDataGridViewTextBoxColumn.Name = "UsernameDataGridViewTextBoxColumn"
        Me.UsernameDataGridViewTextBoxColumn.Width = 250
        '
        'PassKeyDataGridViewTextBoxColumn
        '
        Me.PassKeyDataGridViewTextBoxColumn.DataPropertyName = "PassKey"
        Me.PassKeyDataGridViewTextBoxColumn.HeaderText = "PassKey"
        Me.PassKeyDataGridViewTextBoxColumn.Name = "PassKeyDataGridViewTextBoxColumn"
        Me.PassKeyDataGridViewTextBoxColumn.Width = 250
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteSelectRowsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(173, 26)
        '
        'DeleteSelectRowsToolStripMenuItem
        '
        Me.DeleteSelectRowsToolStripMenuItem.Name = "DeleteSelectRowsToolStripMenuItem"
        Me.DeleteSelectRowsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DeleteSelectRowsToolStripMenuItem.Text = "Delete Select Rows"
        '
        'WebServiceExternalUsersBindingSource
        '
        Me.WebServiceExternalUsersBindingSource.DataMember = "WebServiceExternalUsers"
        Me.WebServiceExternalUsersBindingSource.DataSource = Me.DsWebServiceExternalUsers
        '
        'DsWebServiceExternalUsers
        '
        Me.DsWebServiceExternalUsers.DataSetName = "dsWebServiceExternalUsers"
        Me.DsWebServiceExternalUsers.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'WebServiceExternalUsersTableAdapter
        '
        Me.WebServiceExternalUsersTableAdapter.ClearBeforeFill = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(12, 297)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(93, 297)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "External Web Service Users:"
        '
        'frmWebServiceAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 332)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.dgData)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmWebServiceAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "External Web Service Users"
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.WebServiceExternalUsersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsWebServiceExternalUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgData As System.Windows.Forms.DataGridView
    Friend WithEvents DsWebServiceExternalUsers As Belbenix.dsWebServiceExternalUsers
    Friend WithEvents WebServiceExternalUsersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents WebServiceExternalUsersTableAdapter As Belbenix.dsWebServiceExternalUsersTableAdapters.WebServiceExternalUsersTableAdapter
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UsernameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PassKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents DeleteSelectRowsToolStripMenuItem As ToolStripMenuItem
End Class
