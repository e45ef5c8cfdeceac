<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckbooks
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
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgAccountingPackages = New System.Windows.Forms.DataGridView()
        Me.CheckbookNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankAccountNumberDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.MDGPCheckbookIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckbookIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckbooksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsCheckbooks = New Belbenix.dsCheckbooks()
        Me.CheckbooksTableAdapter = New Belbenix.dsCheckbooksTableAdapters.CheckbooksTableAdapter()
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckbooksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCheckbooks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(174, 467)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 13
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Location = New System.Drawing.Point(12, 467)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 12
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(255, 467)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(93, 467)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Checkbooks:"
        '
        'dgAccountingPackages
        '
        Me.dgAccountingPackages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgAccountingPackages.AutoGenerateColumns = False
        Me.dgAccountingPackages.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgAccountingPackages.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgAccountingPackages.ColumnHeadersHeight = 50
        Me.dgAccountingPackages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CheckbookNameDataGridViewTextBoxColumn, Me.BankAccountNumberDataGridViewTextBoxColumn, Me.BankIDColumn, Me.MDGPCheckbookIDDataGridViewTextBoxColumn, Me.CheckbookIDDataGridViewTextBoxColumn})
        Me.dgAccountingPackages.DataSource = Me.CheckbooksBindingSource
        Me.dgAccountingPackages.Location = New System.Drawing.Point(12, 21)
        Me.dgAccountingPackages.MultiSelect = False
        Me.dgAccountingPackages.Name = "dgAccountingPackages"
        Me.dgAccountingPackages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAccountingPackages.Size = New System.Drawing.Size(708, 440)
        Me.dgAccountingPackages.TabIndex = 11
        '
        'CheckbookNameDataGridViewTextBoxColumn
        '
        Me.CheckbookNameDataGridViewTextBoxColumn.DataPropertyName = "CheckbookName"
        Me.CheckbookNameDataGridViewTextBoxColumn.HeaderText = "CheckbookName"
        Me.CheckbookNameDataGridViewTextBoxColumn.Name = "CheckbookNameDataGridViewTextBoxColumn"
        Me.CheckbookNameDataGridViewTextBoxColumn.Width = 137
        '
        'BankAccountNumberDataGridViewTextBoxColumn
        '
        Me.BankAccountNumberDataGridViewTextBoxColumn.DataPropertyName = "BankAccountNumber"
        Me.BankAccountNumberDataGridViewTextBoxColumn.HeaderText = "BankAccountNumber"
        Me.BankAccountNumberDataGridViewTextBoxColumn.Name = "BankAccountNumberDataGridViewTextBoxColumn"
        Me.BankAccountNumberDataGridViewTextBoxColumn.Width = 161
        '
        'BankIDColumn
        '
        Me.BankIDColumn.DataPropertyName = "BankID"
        Me.BankIDColumn.HeaderText = "Bank"
        Me.BankIDColumn.Name = "BankIDColumn"
        Me.BankIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BankIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BankIDColumn.Width = 63
        '
        'MDGPCheckbookIDDataGridViewTextBoxColumn
        '
        Me.MDGPCheckbookIDDataGridViewTextBoxColumn.DataPropertyName = "MDGPCheckbookID"
        Me.MDGPCheckbookIDDataGridViewTextBoxColumn.HeaderText = "MDGPCheckbookID"
        Me.MDGPCheckbookIDDataGridViewTextBoxColumn.Name = "MDGPCheckbookIDDataGridViewTextBoxColumn"
        Me.MDGPCheckbookIDDataGridViewTextBoxColumn.Width = 151
        '
        'CheckbookIDDataGridViewTextBoxColumn
        '
        Me.CheckbookIDDataGridViewTextBoxColumn.DataPropertyName = "CheckbookID"
        Me.CheckbookIDDataGridViewTextBoxColumn.HeaderText = "CheckbookID"
        Me.CheckbookIDDataGridViewTextBoxColumn.Name = "CheckbookIDDataGridViewTextBoxColumn"
        Me.CheckbookIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.CheckbookIDDataGridViewTextBoxColumn.Width = 115
        '
        'CheckbooksBindingSource
        '
        Me.CheckbooksBindingSource.AllowNew = False
        Me.CheckbooksBindingSource.DataMember = "Checkbooks"
        Me.CheckbooksBindingSource.DataSource = Me.DsCheckbooks
        '
        'DsCheckbooks
        '
        Me.DsCheckbooks.DataSetName = "dsCheckbooks"
        Me.DsCheckbooks.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CheckbooksTableAdapter
        '
        Me.CheckbooksTableAdapter.ClearBeforeFill = True
        '
        'frmCheckbooks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 502)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgAccountingPackages)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCheckbooks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checkbook Setup"
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckbooksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCheckbooks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgAccountingPackages As System.Windows.Forms.DataGridView
    Friend WithEvents DsCheckbooks As Belbenix.dsCheckbooks
    Friend WithEvents CheckbooksBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CheckbooksTableAdapter As Belbenix.dsCheckbooksTableAdapters.CheckbooksTableAdapter
    Friend WithEvents CheckbookNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankAccountNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MDGPCheckbookIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckbookIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
