<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBanks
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgAccountingPackages = New System.Windows.Forms.DataGridView()
        Me.BankNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RoutingNumberDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProfileLookup = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.ProfileIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDGPBankIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BanksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsBanks = New Belbenix.dsBanks()
        Me.BanksTableAdapter = New Belbenix.dsBanksTableAdapters.BanksTableAdapter()
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBanks, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Size = New System.Drawing.Size(50, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Banks:"
        '
        'dgAccountingPackages
        '
        Me.dgAccountingPackages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgAccountingPackages.AutoGenerateColumns = False
        Me.dgAccountingPackages.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgAccountingPackages.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgAccountingPackages.ColumnHeadersHeight = 50
        Me.dgAccountingPackages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BankNameDataGridViewTextBoxColumn, Me.RoutingNumberDataGridViewTextBoxColumn, Me.ProfileLookup, Me.ProfileIDDataGridViewTextBoxColumn, Me.MDGPBankIDDataGridViewTextBoxColumn, Me.BankIDDataGridViewTextBoxColumn})
        Me.dgAccountingPackages.DataSource = Me.BanksBindingSource
        Me.dgAccountingPackages.Location = New System.Drawing.Point(12, 21)
        Me.dgAccountingPackages.MultiSelect = False
        Me.dgAccountingPackages.Name = "dgAccountingPackages"
        Me.dgAccountingPackages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAccountingPackages.Size = New System.Drawing.Size(708, 440)
        Me.dgAccountingPackages.TabIndex = 11
        '
        'BankNameDataGridViewTextBoxColumn
        '
        Me.BankNameDataGridViewTextBoxColumn.DataPropertyName = "BankName"
        Me.BankNameDataGridViewTextBoxColumn.HeaderText = "BankName"
        Me.BankNameDataGridViewTextBoxColumn.Name = "BankNameDataGridViewTextBoxColumn"
        Me.BankNameDataGridViewTextBoxColumn.Width = 99
        '
        'RoutingNumberDataGridViewTextBoxColumn
        '
        Me.RoutingNumberDataGridViewTextBoxColumn.DataPropertyName = "RoutingNumber"
        Me.RoutingNumberDataGridViewTextBoxColumn.HeaderText = "RoutingNumber"
        Me.RoutingNumberDataGridViewTextBoxColumn.Name = "RoutingNumberDataGridViewTextBoxColumn"
        Me.RoutingNumberDataGridViewTextBoxColumn.Width = 129
        '
        'ProfileLookup
        '
        Me.ProfileLookup.HeaderText = ""
        Me.ProfileLookup.Name = "ProfileLookup"
        Me.ProfileLookup.ReadOnly = True
        Me.ProfileLookup.Text = "Lookup ProfileID"
        Me.ProfileLookup.Width = 5
        '
        'ProfileIDDataGridViewTextBoxColumn
        '
        Me.ProfileIDDataGridViewTextBoxColumn.DataPropertyName = "ProfileID"
        Me.ProfileIDDataGridViewTextBoxColumn.HeaderText = "ProfileID"
        Me.ProfileIDDataGridViewTextBoxColumn.Name = "ProfileIDDataGridViewTextBoxColumn"
        Me.ProfileIDDataGridViewTextBoxColumn.Width = 85
        '
        'MDGPBankIDDataGridViewTextBoxColumn
        '
        Me.MDGPBankIDDataGridViewTextBoxColumn.DataPropertyName = "MDGPBankID"
        Me.MDGPBankIDDataGridViewTextBoxColumn.HeaderText = "MDGPBankID"
        Me.MDGPBankIDDataGridViewTextBoxColumn.Name = "MDGPBankIDDataGridViewTextBoxColumn"
        Me.MDGPBankIDDataGridViewTextBoxColumn.Width = 113
        '
        'BankIDDataGridViewTextBoxColumn
        '
        Me.BankIDDataGridViewTextBoxColumn.DataPropertyName = "BankID"
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        Me.BankIDDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle19
        Me.BankIDDataGridViewTextBoxColumn.HeaderText = "BankID"
        Me.BankIDDataGridViewTextBoxColumn.Name = "BankIDDataGridViewTextBoxColumn"
        Me.BankIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.BankIDDataGridViewTextBoxColumn.Width = 77
        '
        'BanksBindingSource
        '
        Me.BanksBindingSource.AllowNew = False
        Me.BanksBindingSource.DataMember = "Banks"
        Me.BanksBindingSource.DataSource = Me.DsBanks
        '
        'DsBanks
        '
        Me.DsBanks.DataSetName = "dsBanks"
        Me.DsBanks.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BanksTableAdapter
        '
        Me.BanksTableAdapter.ClearBeforeFill = True
        '
        'frmBanks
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
        Me.Name = "frmBanks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Setup"
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBanks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgAccountingPackages As System.Windows.Forms.DataGridView
    Friend WithEvents DsBanks As Belbenix.dsBanks
    Friend WithEvents BanksBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BanksTableAdapter As Belbenix.dsBanksTableAdapters.BanksTableAdapter
    Friend WithEvents BankNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RoutingNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProfileLookup As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents ProfileIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MDGPBankIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
