<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCCGateways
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
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteSelectRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.dgCCGateways = New System.Windows.Forms.DataGridView()
        Me.DsCCGateways = New Belbenix.dsCCGateways()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.lnkPayPal = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkTPN = New System.Windows.Forms.LinkLabel()
        Me.CCGatewaysTableAdapter = New Belbenix.dsCCGatewaysTableAdapters.CCGatewaysTableAdapter()
        Me.CCGatewaysBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsCCGateways21 = New Belbenix.dsCCGateways2()
        Me.CcGatewaysTableAdapter1 = New Belbenix.dsCCGateways2TableAdapters.CCGatewaysTableAdapter()
        Me.CCGatewayIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntityIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GatewayTypeIDColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AuthNetAPILoginDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuthNetPasswordDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuthNetAPITranKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AuthNet_ARBCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AuthNet_eCheckCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TPNVendorCodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TPNPasswordDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TPNEncryptKeyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PayPalUsernameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PayPalIPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardConnectMerchId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardConnectUsername = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardConnectPassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dgCCGateways, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCGateways, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CCGatewaysBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCGateways21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteSelectRowsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(206, 28)
        '
        'DeleteSelectRowsToolStripMenuItem
        '
        Me.DeleteSelectRowsToolStripMenuItem.Name = "DeleteSelectRowsToolStripMenuItem"
        Me.DeleteSelectRowsToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.DeleteSelectRowsToolStripMenuItem.Text = "Delete Select Rows"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Credit Card Gateways:"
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
        'dgCCGateways
        '
        Me.dgCCGateways.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCCGateways.AutoGenerateColumns = False
        Me.dgCCGateways.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgCCGateways.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgCCGateways.ColumnHeadersHeight = 50
        Me.dgCCGateways.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCGatewayIDDataGridViewTextBoxColumn, Me.EntityIDColumn, Me.NameDataGridViewTextBoxColumn, Me.GatewayTypeIDColumn, Me.AuthNetAPILoginDataGridViewTextBoxColumn, Me.AuthNetPasswordDataGridViewTextBoxColumn, Me.AuthNetAPITranKeyDataGridViewTextBoxColumn, Me.AuthNet_ARBCheckBoxColumn, Me.AuthNet_eCheckCheckBoxColumn, Me.TPNVendorCodeDataGridViewTextBoxColumn, Me.TPNPasswordDataGridViewTextBoxColumn, Me.TPNEncryptKeyDataGridViewTextBoxColumn, Me.PayPalUsernameDataGridViewTextBoxColumn, Me.PayPalIPDataGridViewTextBoxColumn, Me.CardConnectMerchId, Me.CardConnectUsername, Me.CardConnectPassword})
        Me.dgCCGateways.DataSource = Me.CCGatewaysBindingSource
        Me.dgCCGateways.Location = New System.Drawing.Point(16, 26)
        Me.dgCCGateways.MultiSelect = False
        Me.dgCCGateways.Name = "dgCCGateways"
        Me.dgCCGateways.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgCCGateways.Size = New System.Drawing.Size(978, 523)
        Me.dgCCGateways.TabIndex = 5
        '
        'DsCCGateways
        '
        Me.DsCCGateways.DataSetName = "dsCCGateways"
        Me.DsCCGateways.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'lnkPayPal
        '
        Me.lnkPayPal.AutoSize = True
        Me.lnkPayPal.Location = New System.Drawing.Point(810, 6)
        Me.lnkPayPal.Name = "lnkPayPal"
        Me.lnkPayPal.Size = New System.Drawing.Size(218, 18)
        Me.lnkPayPal.TabIndex = 9
        Me.lnkPayPal.TabStop = True
        Me.lnkPayPal.Text = "Sign Up For PayPal's Service"
        Me.lnkPayPal.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(674, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(151, 18)
        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "TPN Vendor Utilities"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lnkTPN
        '
        Me.lnkTPN.AutoSize = True
        Me.lnkTPN.Location = New System.Drawing.Point(502, 6)
        Me.lnkTPN.Name = "lnkTPN"
        Me.lnkTPN.Size = New System.Drawing.Size(199, 18)
        Me.lnkTPN.TabIndex = 8
        Me.lnkTPN.TabStop = True
        Me.lnkTPN.Text = "Sign Up For TPN's Service"
        Me.lnkTPN.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'CCGatewaysTableAdapter
        '
        Me.CCGatewaysTableAdapter.ClearBeforeFill = True
        '
        'CCGatewaysBindingSource
        '
        Me.CCGatewaysBindingSource.AllowNew = False
        Me.CCGatewaysBindingSource.DataMember = "CCGateways"
        Me.CCGatewaysBindingSource.DataSource = Me.DsCCGateways21
        '
        'DsCCGateways21
        '
        Me.DsCCGateways21.DataSetName = "dsCCGateways2"
        Me.DsCCGateways21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CcGatewaysTableAdapter1
        '
        Me.CcGatewaysTableAdapter1.ClearBeforeFill = True
        '
        'CCGatewayIDDataGridViewTextBoxColumn
        '
        Me.CCGatewayIDDataGridViewTextBoxColumn.DataPropertyName = "CCGatewayID"
        Me.CCGatewayIDDataGridViewTextBoxColumn.HeaderText = "CCGatewayID"
        Me.CCGatewayIDDataGridViewTextBoxColumn.Name = "CCGatewayIDDataGridViewTextBoxColumn"
        Me.CCGatewayIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.CCGatewayIDDataGridViewTextBoxColumn.Width = 142
        '
        'EntityIDColumn
        '
        Me.EntityIDColumn.DataPropertyName = "EntityID"
        Me.EntityIDColumn.HeaderText = "EntityID"
        Me.EntityIDColumn.Name = "EntityIDColumn"
        Me.EntityIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EntityIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.EntityIDColumn.Width = 95
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        Me.NameDataGridViewTextBoxColumn.Width = 81
        '
        'GatewayTypeIDColumn
        '
        Me.GatewayTypeIDColumn.DataPropertyName = "GatewayTypeID"
        Me.GatewayTypeIDColumn.HeaderText = "GatewayTypeID"
        Me.GatewayTypeIDColumn.Name = "GatewayTypeIDColumn"
        Me.GatewayTypeIDColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GatewayTypeIDColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GatewayTypeIDColumn.Width = 155
        '
        'AuthNetAPILoginDataGridViewTextBoxColumn
        '
        Me.AuthNetAPILoginDataGridViewTextBoxColumn.DataPropertyName = "AuthNet_APILogin"
        Me.AuthNetAPILoginDataGridViewTextBoxColumn.HeaderText = "AuthNet_APILogin"
        Me.AuthNetAPILoginDataGridViewTextBoxColumn.Name = "AuthNetAPILoginDataGridViewTextBoxColumn"
        Me.AuthNetAPILoginDataGridViewTextBoxColumn.Width = 170
        '
        'AuthNetPasswordDataGridViewTextBoxColumn
        '
        Me.AuthNetPasswordDataGridViewTextBoxColumn.DataPropertyName = "AuthNet_Password"
        Me.AuthNetPasswordDataGridViewTextBoxColumn.HeaderText = "AuthNet_Password"
        Me.AuthNetPasswordDataGridViewTextBoxColumn.Name = "AuthNetPasswordDataGridViewTextBoxColumn"
        Me.AuthNetPasswordDataGridViewTextBoxColumn.Visible = False
        Me.AuthNetPasswordDataGridViewTextBoxColumn.Width = 179
        '
        'AuthNetAPITranKeyDataGridViewTextBoxColumn
        '
        Me.AuthNetAPITranKeyDataGridViewTextBoxColumn.DataPropertyName = "AuthNet_APITranKey"
        Me.AuthNetAPITranKeyDataGridViewTextBoxColumn.HeaderText = "AuthNet_APITranKey"
        Me.AuthNetAPITranKeyDataGridViewTextBoxColumn.Name = "AuthNetAPITranKeyDataGridViewTextBoxColumn"
        Me.AuthNetAPITranKeyDataGridViewTextBoxColumn.Width = 190
        '
        'AuthNet_ARBCheckBoxColumn
        '
        Me.AuthNet_ARBCheckBoxColumn.DataPropertyName = "AuthNet_ARB"
        Me.AuthNet_ARBCheckBoxColumn.FalseValue = "False"
        Me.AuthNet_ARBCheckBoxColumn.HeaderText = "AuthNet_ARB"
        Me.AuthNet_ARBCheckBoxColumn.Name = "AuthNet_ARBCheckBoxColumn"
        Me.AuthNet_ARBCheckBoxColumn.TrueValue = "True"
        Me.AuthNet_ARBCheckBoxColumn.Width = 114
        '
        'AuthNet_eCheckCheckBoxColumn
        '
        Me.AuthNet_eCheckCheckBoxColumn.DataPropertyName = "AuthNet_eCheck"
        Me.AuthNet_eCheckCheckBoxColumn.FalseValue = "False"
        Me.AuthNet_eCheckCheckBoxColumn.HeaderText = "AuthNet_eCheck"
        Me.AuthNet_eCheckCheckBoxColumn.Name = "AuthNet_eCheckCheckBoxColumn"
        Me.AuthNet_eCheckCheckBoxColumn.TrueValue = "True"
        Me.AuthNet_eCheckCheckBoxColumn.Width = 139
        '
        'TPNVendorCodeDataGridViewTextBoxColumn
        '
        Me.TPNVendorCodeDataGridViewTextBoxColumn.DataPropertyName = "TPN_VendorCode"
        Me.TPNVendorCodeDataGridViewTextBoxColumn.HeaderText = "TPN_VendorCode"
        Me.TPNVendorCodeDataGridViewTextBoxColumn.Name = "TPNVendorCodeDataGridViewTextBoxColumn"
        Me.TPNVendorCodeDataGridViewTextBoxColumn.Width = 167
        '
        'TPNPasswordDataGridViewTextBoxColumn
        '
        Me.TPNPasswordDataGridViewTextBoxColumn.DataPropertyName = "TPN_Password"
        Me.TPNPasswordDataGridViewTextBoxColumn.HeaderText = "TPN_Password"
        Me.TPNPasswordDataGridViewTextBoxColumn.Name = "TPNPasswordDataGridViewTextBoxColumn"
        Me.TPNPasswordDataGridViewTextBoxColumn.Width = 148
        '
        'TPNEncryptKeyDataGridViewTextBoxColumn
        '
        Me.TPNEncryptKeyDataGridViewTextBoxColumn.DataPropertyName = "TPN_EncryptKey"
        Me.TPNEncryptKeyDataGridViewTextBoxColumn.HeaderText = "TPN_EncryptKey"
        Me.TPNEncryptKeyDataGridViewTextBoxColumn.Name = "TPNEncryptKeyDataGridViewTextBoxColumn"
        Me.TPNEncryptKeyDataGridViewTextBoxColumn.Width = 159
        '
        'PayPalUsernameDataGridViewTextBoxColumn
        '
        Me.PayPalUsernameDataGridViewTextBoxColumn.DataPropertyName = "PayPal_Username"
        Me.PayPalUsernameDataGridViewTextBoxColumn.HeaderText = "PayPal_Username"
        Me.PayPalUsernameDataGridViewTextBoxColumn.Name = "PayPalUsernameDataGridViewTextBoxColumn"
        Me.PayPalUsernameDataGridViewTextBoxColumn.Width = 171
        '
        'PayPalIPDataGridViewTextBoxColumn
        '
        Me.PayPalIPDataGridViewTextBoxColumn.DataPropertyName = "PayPal_IP"
        Me.PayPalIPDataGridViewTextBoxColumn.HeaderText = "PayPal_IP"
        Me.PayPalIPDataGridViewTextBoxColumn.Name = "PayPalIPDataGridViewTextBoxColumn"
        Me.PayPalIPDataGridViewTextBoxColumn.Width = 109
        '
        'CardConnectMerchId
        '
        Me.CardConnectMerchId.DataPropertyName = "CardConnectMerchId"
        Me.CardConnectMerchId.HeaderText = "CardConnectMerchId"
        Me.CardConnectMerchId.Name = "CardConnectMerchId"
        Me.CardConnectMerchId.Width = 193
        '
        'CardConnectUsername
        '
        Me.CardConnectUsername.DataPropertyName = "CardConnectUsername"
        Me.CardConnectUsername.HeaderText = "CardConnectUsername"
        Me.CardConnectUsername.Name = "CardConnectUsername"
        Me.CardConnectUsername.Width = 210
        '
        'CardConnectPassword
        '
        Me.CardConnectPassword.DataPropertyName = "CardConnectPassword"
        Me.CardConnectPassword.HeaderText = "CardConnectPassword"
        Me.CardConnectPassword.Name = "CardConnectPassword"
        Me.CardConnectPassword.Width = 206
        '
        'frmCCGateways
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 581)
        Me.Controls.Add(Me.lnkPayPal)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lnkTPN)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.dgCCGateways)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmCCGateways"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Credit Card Gateways"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dgCCGateways, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCGateways, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CCGatewaysBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCGateways21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UseQBDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UseMDGPDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteSelectRowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgCCGateways As System.Windows.Forms.DataGridView
    Friend WithEvents EntityIDDataGridViewComboBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents QBApplicationDirectoryDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QBCompanyFileDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MDGPConnectionStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountingPackageIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lnkPayPal As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTPN As System.Windows.Forms.LinkLabel
    Friend WithEvents DsCCGateways As Belbenix.dsCCGateways
    Friend WithEvents CCGatewaysBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CCGatewaysTableAdapter As Belbenix.dsCCGatewaysTableAdapters.CCGatewaysTableAdapter
    Friend WithEvents DsCCGateways21 As Belbenix.dsCCGateways2
    Friend WithEvents CcGatewaysTableAdapter1 As Belbenix.dsCCGateways2TableAdapters.CCGatewaysTableAdapter
    Friend WithEvents CCGatewayIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntityIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GatewayTypeIDColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AuthNetAPILoginDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuthNetPasswordDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuthNetAPITranKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuthNet_ARBCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AuthNet_eCheckCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TPNVendorCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TPNPasswordDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TPNEncryptKeyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayPalUsernameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayPalIPDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardConnectMerchId As DataGridViewTextBoxColumn
    Friend WithEvents CardConnectUsername As DataGridViewTextBoxColumn
    Friend WithEvents CardConnectPassword As DataGridViewTextBoxColumn
End Class
