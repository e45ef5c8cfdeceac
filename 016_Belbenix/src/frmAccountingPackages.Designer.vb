<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountingPackages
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSelectRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.dgAccountingPackages = New System.Windows.Forms.DataGridView()
        Me.AccountingPackagesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsAccountingPackages = New Belbenix.dsAccountingPackages()
        Me.AccountingPackagesTableAdapter = New Belbenix.dsAccountingPackagesTableAdapters.AccountingPackagesTableAdapter()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.PackageTypeColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntityIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.QB_ApplicationDirectoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QB_CompanyFileColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDGP_ConnectionStringColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Intacct_CustomerIDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Intacct_UserIDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Intacct_PasswordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNumColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TaxItemNumColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PaymentTypeIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AdjustmentTypeIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AccountingPackageIDColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QboTokenColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QboTokenSecretColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QboCompanyIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AcquiredDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TestConnectionColumn = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountingPackagesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAccountingPackages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Accounting Packages:"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(259, 555)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(97, 555)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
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
        Me.dgAccountingPackages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PackageTypeColumn, Me.NameColumn, Me.EntityIDColumn, Me.QB_ApplicationDirectoryColumn, Me.QB_CompanyFileColumn, Me.MDGP_ConnectionStringColumn, Me.Intacct_CustomerIDColumn, Me.Intacct_UserIDColumn, Me.Intacct_PasswordColumn, Me.ItemNumColumn, Me.TaxItemNumColumn, Me.PaymentTypeIDColumn, Me.AdjustmentTypeIDColumn, Me.AccountingPackageIDColumn, Me.QboTokenColumn, Me.QboTokenSecretColumn, Me.QboCompanyIdColumn, Me.AcquiredDateColumn, Me.TestConnectionColumn})
        Me.dgAccountingPackages.DataSource = Me.AccountingPackagesBindingSource
        Me.dgAccountingPackages.Location = New System.Drawing.Point(16, 26)
        Me.dgAccountingPackages.MultiSelect = False
        Me.dgAccountingPackages.Name = "dgAccountingPackages"
        Me.dgAccountingPackages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgAccountingPackages.Size = New System.Drawing.Size(978, 523)
        Me.dgAccountingPackages.TabIndex = 5
        '
        'AccountingPackagesBindingSource
        '
        Me.AccountingPackagesBindingSource.AllowNew = False
        Me.AccountingPackagesBindingSource.DataMember = "AccountingPackages"
        Me.AccountingPackagesBindingSource.DataSource = Me.DsAccountingPackages
        '
        'DsAccountingPackages
        '
        Me.DsAccountingPackages.DataSetName = "dsAccountingPackages"
        Me.DsAccountingPackages.EnforceConstraints = False
        Me.DsAccountingPackages.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'AccountingPackagesTableAdapter
        '
        Me.AccountingPackagesTableAdapter.ClearBeforeFill = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Location = New System.Drawing.Point(16, 555)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 6
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(178, 555)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'PackageTypeColumn
        '
        Me.PackageTypeColumn.DataPropertyName = "PackageType"
        Me.PackageTypeColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.PackageTypeColumn.HeaderText = "Package Type"
        Me.PackageTypeColumn.Name = "PackageTypeColumn"
        Me.PackageTypeColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PackageTypeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PackageTypeColumn.Width = 109
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "Name"
        Me.NameColumn.HeaderText = "Name"
        Me.NameColumn.Name = "NameColumn"
        Me.NameColumn.Width = 68
        '
        'EntityIDColumn
        '
        Me.EntityIDColumn.DataPropertyName = "EntityID"
        Me.EntityIDColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.EntityIDColumn.HeaderText = "Entity"
        Me.EntityIDColumn.Name = "EntityIDColumn"
        Me.EntityIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EntityIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EntityIDColumn.Width = 68
        '
        'QB_ApplicationDirectoryColumn
        '
        Me.QB_ApplicationDirectoryColumn.DataPropertyName = "QB_ApplicationDirectory"
        Me.QB_ApplicationDirectoryColumn.HeaderText = "Quickbooks Application Directory (SAMPLE:  C:\Program Files\Intuit\QuickBooks Pro)" &
    ""
        Me.QB_ApplicationDirectoryColumn.Name = "QB_ApplicationDirectoryColumn"
        Me.QB_ApplicationDirectoryColumn.Width = 278
        '
        'QB_CompanyFileColumn
        '
        Me.QB_CompanyFileColumn.DataPropertyName = "QB_CompanyFile"
        Me.QB_CompanyFileColumn.HeaderText = "Quickbooks Company File (SAMPLE:  C:\Program Files\Intuit\QuickBooks Pro\MyCompany" &
    ".QBW)"
        Me.QB_CompanyFileColumn.Name = "QB_CompanyFileColumn"
        Me.QB_CompanyFileColumn.Width = 307
        '
        'MDGP_ConnectionStringColumn
        '
        Me.MDGP_ConnectionStringColumn.DataPropertyName = "MDGP_ConnectionString"
        Me.MDGP_ConnectionStringColumn.HeaderText = "Microsoft Dynamics GP Connection String (SAMPLE:  data source=MyServerName;initial" &
    " catalog=TWO;integrated security=sspi)"
        Me.MDGP_ConnectionStringColumn.Name = "MDGP_ConnectionStringColumn"
        Me.MDGP_ConnectionStringColumn.Width = 321
        '
        'Intacct_CustomerIDColumn
        '
        Me.Intacct_CustomerIDColumn.DataPropertyName = "Intacct_CustomerID"
        Me.Intacct_CustomerIDColumn.HeaderText = "Intacct Customer ID"
        Me.Intacct_CustomerIDColumn.Name = "Intacct_CustomerIDColumn"
        Me.Intacct_CustomerIDColumn.Width = 102
        '
        'Intacct_UserIDColumn
        '
        Me.Intacct_UserIDColumn.DataPropertyName = "Intacct_UserID"
        Me.Intacct_UserIDColumn.HeaderText = "Intacct User ID"
        Me.Intacct_UserIDColumn.Name = "Intacct_UserIDColumn"
        Me.Intacct_UserIDColumn.Width = 103
        '
        'Intacct_PasswordColumn
        '
        Me.Intacct_PasswordColumn.DataPropertyName = "Intacct_Password"
        Me.Intacct_PasswordColumn.HeaderText = "Intacct User Password"
        Me.Intacct_PasswordColumn.Name = "Intacct_PasswordColumn"
        Me.Intacct_PasswordColumn.Width = 103
        '
        'ItemNumColumn
        '
        Me.ItemNumColumn.DataPropertyName = "ItemNum"
        Me.ItemNumColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ItemNumColumn.HeaderText = "Default Revenue Item"
        Me.ItemNumColumn.Name = "ItemNumColumn"
        Me.ItemNumColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemNumColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ItemNumColumn.Width = 171
        '
        'TaxItemNumColumn
        '
        Me.TaxItemNumColumn.DataPropertyName = "TaxItemNum"
        Me.TaxItemNumColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.TaxItemNumColumn.HeaderText = "Default Tax Item"
        Me.TaxItemNumColumn.Name = "TaxItemNumColumn"
        Me.TaxItemNumColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TaxItemNumColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TaxItemNumColumn.Width = 158
        '
        'PaymentTypeIDColumn
        '
        Me.PaymentTypeIDColumn.DataPropertyName = "PaymentTypeID"
        Me.PaymentTypeIDColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.PaymentTypeIDColumn.HeaderText = "Default Payment Type"
        Me.PaymentTypeIDColumn.Name = "PaymentTypeIDColumn"
        Me.PaymentTypeIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PaymentTypeIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PaymentTypeIDColumn.Width = 158
        '
        'AdjustmentTypeIDColumn
        '
        Me.AdjustmentTypeIDColumn.DataPropertyName = "AdjustmentTypeID"
        Me.AdjustmentTypeIDColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.AdjustmentTypeIDColumn.HeaderText = "Default Adjustment Type"
        Me.AdjustmentTypeIDColumn.Name = "AdjustmentTypeIDColumn"
        Me.AdjustmentTypeIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AdjustmentTypeIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AdjustmentTypeIDColumn.Width = 142
        '
        'AccountingPackageIDColumn
        '
        Me.AccountingPackageIDColumn.DataPropertyName = "AccountingPackageID"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.AccountingPackageIDColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.AccountingPackageIDColumn.HeaderText = "Accounting Package ID"
        Me.AccountingPackageIDColumn.Name = "AccountingPackageIDColumn"
        Me.AccountingPackageIDColumn.ReadOnly = True
        Me.AccountingPackageIDColumn.Width = 143
        '
        'QboTokenColumn
        '
        Me.QboTokenColumn.DataPropertyName = "QboToken"
        Me.QboTokenColumn.HeaderText = "Qbo Token"
        Me.QboTokenColumn.Name = "QboTokenColumn"
        Me.QboTokenColumn.ReadOnly = False
        Me.QboTokenColumn.Visible = False
        Me.QboTokenColumn.Width = 92
        '
        'QboTokenSecretColumn
        '
        Me.QboTokenSecretColumn.DataPropertyName = "QboTokenSecret"
        Me.QboTokenSecretColumn.HeaderText = "Qbo Token Secret"
        Me.QboTokenSecretColumn.Name = "QboTokenSecretColumn"
        Me.QboTokenSecretColumn.ReadOnly = False
        Me.QboTokenSecretColumn.Visible = False
        Me.QboTokenSecretColumn.Width = 96
        '
        'QboCompanyIdColumn
        '
        Me.QboCompanyIdColumn.DataPropertyName = "QboCompanyId"
        Me.QboCompanyIdColumn.HeaderText = "Qbo CompanyId"
        Me.QboCompanyIdColumn.Name = "QboCompanyIdColumn"
        Me.QboCompanyIdColumn.ReadOnly = False
        Me.QboCompanyIdColumn.Visible = False
        Me.QboCompanyIdColumn.Width = 123
        '
        'AcquiredDateColumn
        '
        Me.AcquiredDateColumn.DataPropertyName = "AcquiredDate"
        Me.AcquiredDateColumn.HeaderText = "Acquired Date"
        Me.AcquiredDateColumn.Name = "AcquiredDateColumn"
        Me.AcquiredDateColumn.ReadOnly = False
        Me.AcquiredDateColumn.Visible = False
        Me.AcquiredDateColumn.Width = 110
        '
        'TestConnectionColumn
        '
        Me.TestConnectionColumn.HeaderText = "Test Connection"
        Me.TestConnectionColumn.Name = "TestConnectionColumn"
        Me.TestConnectionColumn.Text = "Test Connection"
        Me.TestConnectionColumn.VisitedLinkColor = System.Drawing.Color.Blue
        Me.TestConnectionColumn.Width = 104
        '
        'frmAccountingPackages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 581)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgAccountingPackages)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmAccountingPackages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounting Packages"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dgAccountingPackages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountingPackagesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAccountingPackages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DsAccountingPackages As dsAccountingPackages
    Friend WithEvents AccountingPackagesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AccountingPackagesTableAdapter As dsAccountingPackagesTableAdapters.AccountingPackagesTableAdapter
    Friend WithEvents UseQBDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UseMDGPDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSelectRowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgAccountingPackages As System.Windows.Forms.DataGridView
    Friend WithEvents EntityIDDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents QBApplicationDirectoryDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QBCompanyFileDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MDGPConnectionStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountingPackageIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents PackageTypeColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntityIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents QB_ApplicationDirectoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QB_CompanyFileColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MDGP_ConnectionStringColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intacct_CustomerIDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intacct_UserIDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intacct_PasswordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNumColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TaxItemNumColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PaymentTypeIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AdjustmentTypeIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AccountingPackageIDColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QboTokenColumn As DataGridViewTextBoxColumn
    Friend WithEvents QboTokenSecretColumn As DataGridViewTextBoxColumn
    Friend WithEvents QboCompanyIdColumn As DataGridViewTextBoxColumn
    Friend WithEvents AcquiredDateColumn As DataGridViewTextBoxColumn
    Friend WithEvents TestConnectionColumn As DataGridViewLinkColumn
End Class
