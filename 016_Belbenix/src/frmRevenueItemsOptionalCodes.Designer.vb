<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRevenueItemsOptionalCodes
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim IDLabel As System.Windows.Forms.Label
        Dim ItemNumLabel As System.Windows.Forms.Label
        Dim DescrLabel As System.Windows.Forms.Label
        Dim FlatAmountLabel As System.Windows.Forms.Label
        Dim PercentOfLineItemAmountLabel As System.Windows.Forms.Label
        Dim DateCreatedLabel As System.Windows.Forms.Label
        Dim DateChangedLabel As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRevenueItemsOptionalCodes))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.bsRevenueItemsOptional = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsRevenueItemsOptional = New Belbenix.dsRevenueItemsOptional()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.RevenueItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsRevenueItemCodes = New Belbenix.dsRevenueItemCodes()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.txtFlatAmount = New System.Windows.Forms.TextBox()
        Me.txtPercentOfLineItemAmount = New System.Windows.Forms.TextBox()
        Me.dteDateCreated = New System.Windows.Forms.DateTimePicker()
        Me.dteDateChangedDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbInactive = New System.Windows.Forms.CheckBox()
        Me.ddAdjustmentType = New System.Windows.Forms.ComboBox()
        Me.bsAdjustmentTypes = New System.Windows.Forms.BindingSource(Me.components)
        Me.AdjustmentTypeLabel = New System.Windows.Forms.Label()
        Me.chkUseOriginalApplyDate = New System.Windows.Forms.CheckBox()
        Me.chkIsCustomAmount = New System.Windows.Forms.CheckBox()
        Me.chkIsHidden = New System.Windows.Forms.CheckBox()
        Me.chkOptional = New System.Windows.Forms.CheckBox()
        Me.picDescr = New System.Windows.Forms.PictureBox()
        Me.picAction = New System.Windows.Forms.PictureBox()
        Me.ddAction = New System.Windows.Forms.ComboBox()
        Me.chkOptOut = New System.Windows.Forms.CheckBox()
        Me.chkOptIn = New System.Windows.Forms.CheckBox()
        Me.ddRelatedRevenueItem = New System.Windows.Forms.ComboBox()
        Me.RelatedRevenueItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PaymentTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsActions = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsActions = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgData = New Xceed.Grid.GridControl()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colFlatAmount = New Xceed.Grid.DataBoundColumn()
        Me.colPercentOfLineItemAmount = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colIsOptional = New Xceed.Grid.DataBoundColumn()
        Me.colIsHidden = New Xceed.Grid.DataBoundColumn()
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PercentOfLineItemAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PercentOfLineItemAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daRevenueItemsOptional = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RevenueItemsOptionalTableAdapter = New Belbenix.dsRevenueItemsOptionalTableAdapters.RevenueItemsOptionalTableAdapter()
        IDLabel = New System.Windows.Forms.Label()
        ItemNumLabel = New System.Windows.Forms.Label()
        DescrLabel = New System.Windows.Forms.Label()
        FlatAmountLabel = New System.Windows.Forms.Label()
        PercentOfLineItemAmountLabel = New System.Windows.Forms.Label()
        DateCreatedLabel = New System.Windows.Forms.Label()
        DateChangedLabel = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        CType(Me.bsRevenueItemsOptional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueItemsOptional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RevenueItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueItemCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bsAdjustmentTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDescr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RelatedRevenueItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PaymentTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDLabel
        '
        IDLabel.AutoSize = True
        IDLabel.Location = New System.Drawing.Point(16, 18)
        IDLabel.Name = "IDLabel"
        IDLabel.Size = New System.Drawing.Size(22, 15)
        IDLabel.TabIndex = 18
        IDLabel.Text = "ID:"
        '
        'ItemNumLabel
        '
        ItemNumLabel.Location = New System.Drawing.Point(15, 44)
        ItemNumLabel.Name = "ItemNumLabel"
        ItemNumLabel.Size = New System.Drawing.Size(219, 32)
        ItemNumLabel.TabIndex = 20
        ItemNumLabel.Text = "Select the Revenue Item you want to assign an Related Revenue Item to:"
        '
        'DescrLabel
        '
        DescrLabel.AutoSize = True
        DescrLabel.Location = New System.Drawing.Point(17, 115)
        DescrLabel.Name = "DescrLabel"
        DescrLabel.Size = New System.Drawing.Size(126, 15)
        DescrLabel.TabIndex = 22
        DescrLabel.Text = "Line Item Description:"
        '
        'FlatAmountLabel
        '
        FlatAmountLabel.AutoSize = True
        FlatAmountLabel.Location = New System.Drawing.Point(16, 146)
        FlatAmountLabel.Name = "FlatAmountLabel"
        FlatAmountLabel.Size = New System.Drawing.Size(75, 15)
        FlatAmountLabel.TabIndex = 24
        FlatAmountLabel.Text = "Flat Amount:"
        '
        'PercentOfLineItemAmountLabel
        '
        PercentOfLineItemAmountLabel.AutoSize = True
        PercentOfLineItemAmountLabel.Location = New System.Drawing.Point(16, 177)
        PercentOfLineItemAmountLabel.Name = "PercentOfLineItemAmountLabel"
        PercentOfLineItemAmountLabel.Size = New System.Drawing.Size(166, 15)
        PercentOfLineItemAmountLabel.TabIndex = 26
        PercentOfLineItemAmountLabel.Text = "Percent Of Line Item Amount:"
        '
        'DateCreatedLabel
        '
        DateCreatedLabel.AutoSize = True
        DateCreatedLabel.Location = New System.Drawing.Point(428, 146)
        DateCreatedLabel.Name = "DateCreatedLabel"
        DateCreatedLabel.Size = New System.Drawing.Size(82, 15)
        DateCreatedLabel.TabIndex = 28
        DateCreatedLabel.Text = "Date Created:"
        DateCreatedLabel.Visible = False
        '
        'DateChangedLabel
        '
        DateChangedLabel.AutoSize = True
        DateChangedLabel.Location = New System.Drawing.Point(428, 177)
        DateChangedLabel.Name = "DateChangedLabel"
        DateChangedLabel.Size = New System.Drawing.Size(89, 15)
        DateChangedLabel.TabIndex = 30
        DateChangedLabel.Text = "Date Changed:"
        DateChangedLabel.Visible = False
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(15, 83)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(189, 15)
        Label2.TabIndex = 34
        Label2.Text = "Select the Related Revenue Item:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(18, 209)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(43, 15)
        Label3.TabIndex = 38
        Label3.Text = "Action:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(18, 265)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(52, 15)
        Label4.TabIndex = 46
        Label4.Text = "Options:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Related Revenue Items"
        '
        'txtID
        '
        Me.txtID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsRevenueItemsOptional, "ID", True))
        Me.txtID.Location = New System.Drawing.Point(240, 15)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(136, 21)
        Me.txtID.TabIndex = 19
        '
        'bsRevenueItemsOptional
        '
        Me.bsRevenueItemsOptional.DataMember = "RevenueItemsOptional"
        Me.bsRevenueItemsOptional.DataSource = Me.DsRevenueItemsOptional
        '
        'DsRevenueItemsOptional
        '
        Me.DsRevenueItemsOptional.DataSetName = "dsRevenueItemsOptional"
        Me.DsRevenueItemsOptional.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsRevenueItemsOptional, "ItemNum", True))
        Me.ddRevenueItem.DataSource = Me.RevenueItemsBindingSource
        Me.ddRevenueItem.DisplayMember = "ItemName"
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRevenueItem.FormattingEnabled = True
        Me.ddRevenueItem.Location = New System.Drawing.Point(240, 46)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(454, 23)
        Me.ddRevenueItem.TabIndex = 1
        Me.ddRevenueItem.ValueMember = "ItemNum"
        '
        'RevenueItemsBindingSource
        '
        Me.RevenueItemsBindingSource.DataMember = "RevenueItems"
        Me.RevenueItemsBindingSource.DataSource = Me.DsRevenueItemCodes
        '
        'DsRevenueItemCodes
        '
        Me.DsRevenueItemCodes.DataSetName = "dsRevenueItemCodes"
        Me.DsRevenueItemCodes.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtDescr
        '
        Me.txtDescr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsRevenueItemsOptional, "Descr", True))
        Me.txtDescr.Location = New System.Drawing.Point(241, 112)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(454, 21)
        Me.txtDescr.TabIndex = 3
        '
        'txtFlatAmount
        '
        Me.txtFlatAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsRevenueItemsOptional, "FlatAmount", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "C2"))
        Me.txtFlatAmount.Location = New System.Drawing.Point(241, 143)
        Me.txtFlatAmount.Name = "txtFlatAmount"
        Me.txtFlatAmount.Size = New System.Drawing.Size(75, 21)
        Me.txtFlatAmount.TabIndex = 5
        Me.txtFlatAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPercentOfLineItemAmount
        '
        Me.txtPercentOfLineItemAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsRevenueItemsOptional, "PercentOfLineItemAmount", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "0.00\%"))
        Me.txtPercentOfLineItemAmount.Location = New System.Drawing.Point(240, 174)
        Me.txtPercentOfLineItemAmount.Name = "txtPercentOfLineItemAmount"
        Me.txtPercentOfLineItemAmount.Size = New System.Drawing.Size(75, 21)
        Me.txtPercentOfLineItemAmount.TabIndex = 6
        Me.txtPercentOfLineItemAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dteDateCreated
        '
        Me.dteDateCreated.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsRevenueItemsOptional, "DateCreated", True))
        Me.dteDateCreated.Enabled = False
        Me.dteDateCreated.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateCreated.Location = New System.Drawing.Point(558, 143)
        Me.dteDateCreated.Name = "dteDateCreated"
        Me.dteDateCreated.Size = New System.Drawing.Size(136, 21)
        Me.dteDateCreated.TabIndex = 29
        Me.dteDateCreated.Visible = False
        '
        'dteDateChangedDateTimePicker
        '
        Me.dteDateChangedDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsRevenueItemsOptional, "DateChanged", True))
        Me.dteDateChangedDateTimePicker.Enabled = False
        Me.dteDateChangedDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteDateChangedDateTimePicker.Location = New System.Drawing.Point(558, 174)
        Me.dteDateChangedDateTimePicker.Name = "dteDateChangedDateTimePicker"
        Me.dteDateChangedDateTimePicker.Size = New System.Drawing.Size(136, 21)
        Me.dteDateChangedDateTimePicker.TabIndex = 31
        Me.dteDateChangedDateTimePicker.Visible = False
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "Select * From RevenueItems"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=db.example;Initial Catalog=ClientTestingDb;User ID=app_user;Password=<password>"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlSelectCommand1
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("DuesType", "DuesType"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("DeferredRevenue", "DeferredRevenue"), New System.Data.Common.DataColumnMapping("DebitAccount", "DebitAccount"), New System.Data.Common.DataColumnMapping("CreditAccount", "CreditAccount"), New System.Data.Common.DataColumnMapping("CashBasis", "CashBasis"), New System.Data.Common.DataColumnMapping("TaxType", "TaxType"), New System.Data.Common.DataColumnMapping("TaxPercent", "TaxPercent"), New System.Data.Common.DataColumnMapping("TaxFlatAmount", "TaxFlatAmount"), New System.Data.Common.DataColumnMapping("Inactive", "Inactive"), New System.Data.Common.DataColumnMapping("Pledge", "Pledge")})})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbInactive)
        Me.GroupBox1.Controls.Add(Me.ddAdjustmentType)
        Me.GroupBox1.Controls.Add(Me.AdjustmentTypeLabel)
        Me.GroupBox1.Controls.Add(Me.chkUseOriginalApplyDate)
        Me.GroupBox1.Controls.Add(Me.chkIsCustomAmount)
        Me.GroupBox1.Controls.Add(Me.chkIsHidden)
        Me.GroupBox1.Controls.Add(Me.chkOptional)
        Me.GroupBox1.Controls.Add(Label4)
        Me.GroupBox1.Controls.Add(Me.picDescr)
        Me.GroupBox1.Controls.Add(Me.picAction)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Me.ddAction)
        Me.GroupBox1.Controls.Add(Me.chkOptOut)
        Me.GroupBox1.Controls.Add(Me.chkOptIn)
        Me.GroupBox1.Controls.Add(Label2)
        Me.GroupBox1.Controls.Add(Me.ddRelatedRevenueItem)
        Me.GroupBox1.Controls.Add(IDLabel)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.dteDateChangedDateTimePicker)
        Me.GroupBox1.Controls.Add(ItemNumLabel)
        Me.GroupBox1.Controls.Add(DateChangedLabel)
        Me.GroupBox1.Controls.Add(Me.ddRevenueItem)
        Me.GroupBox1.Controls.Add(Me.dteDateCreated)
        Me.GroupBox1.Controls.Add(DescrLabel)
        Me.GroupBox1.Controls.Add(DateCreatedLabel)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.txtPercentOfLineItemAmount)
        Me.GroupBox1.Controls.Add(FlatAmountLabel)
        Me.GroupBox1.Controls.Add(PercentOfLineItemAmountLabel)
        Me.GroupBox1.Controls.Add(Me.txtFlatAmount)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 375)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Record:"
        '
        'cbInactive
        '
        Me.cbInactive.AutoSize = True
        Me.cbInactive.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsRevenueItemsOptional, "Inactive", True))
        Me.cbInactive.Location = New System.Drawing.Point(627, 15)
        Me.cbInactive.Name = "cbInactive"
        Me.cbInactive.Size = New System.Drawing.Size(67, 19)
        Me.cbInactive.TabIndex = 53
        Me.cbInactive.Text = "Inactive"
        Me.cbInactive.UseVisualStyleBackColor = True
        '
        'ddAdjustmentType
        '
        Me.ddAdjustmentType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsRevenueItemsOptional, "RebalanceAdjustmentTypeId", True))
        Me.ddAdjustmentType.DataSource = Me.bsAdjustmentTypes
        Me.ddAdjustmentType.DisplayMember = "AdjustmentType"
        Me.ddAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdjustmentType.FormattingEnabled = True
        Me.ddAdjustmentType.Location = New System.Drawing.Point(239, 238)
        Me.ddAdjustmentType.Name = "ddAdjustmentType"
        Me.ddAdjustmentType.Size = New System.Drawing.Size(456, 23)
        Me.ddAdjustmentType.TabIndex = 52
        '
        'AdjustmentTypeLabel
        '
        Me.AdjustmentTypeLabel.AutoSize = True
        Me.AdjustmentTypeLabel.Location = New System.Drawing.Point(16, 242)
        Me.AdjustmentTypeLabel.Name = "AdjustmentTypeLabel"
        Me.AdjustmentTypeLabel.Size = New System.Drawing.Size(195, 15)
        Me.AdjustmentTypeLabel.TabIndex = 51
        Me.AdjustmentTypeLabel.Text = "Adjustment Type (Rebalance Only)"
        '
        'chkUseOriginalApplyDate
        '
        Me.chkUseOriginalApplyDate.AutoSize = True
        Me.chkUseOriginalApplyDate.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsRevenueItemsOptional, "UseLineItemApplyDate", True))
        Me.chkUseOriginalApplyDate.Location = New System.Drawing.Point(239, 341)
        Me.chkUseOriginalApplyDate.Name = "chkUseOriginalApplyDate"
        Me.chkUseOriginalApplyDate.Size = New System.Drawing.Size(157, 19)
        Me.chkUseOriginalApplyDate.TabIndex = 50
        Me.chkUseOriginalApplyDate.Text = "Use line item apply date"
        Me.chkUseOriginalApplyDate.UseVisualStyleBackColor = True
        '
        'chkIsCustomAmount
        '
        Me.chkIsCustomAmount.AutoSize = True
        Me.chkIsCustomAmount.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsRevenueItemsOptional, "IsCustomAmount", True))
        Me.chkIsCustomAmount.Location = New System.Drawing.Point(239, 322)
        Me.chkIsCustomAmount.Name = "chkIsCustomAmount"
        Me.chkIsCustomAmount.Size = New System.Drawing.Size(214, 19)
        Me.chkIsCustomAmount.TabIndex = 49
        Me.chkIsCustomAmount.Text = "Allow user to enter custom amount"
        Me.chkIsCustomAmount.UseVisualStyleBackColor = True
        '
        'chkIsHidden
        '
        Me.chkIsHidden.AutoSize = True
        Me.chkIsHidden.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsRevenueItemsOptional, "IsHidden", True))
        Me.chkIsHidden.Location = New System.Drawing.Point(239, 303)
        Me.chkIsHidden.Name = "chkIsHidden"
        Me.chkIsHidden.Size = New System.Drawing.Size(329, 19)
        Me.chkIsHidden.TabIndex = 48
        Me.chkIsHidden.Text = "Do not display Related Revenue Items in Online Bill Pay"
        Me.chkIsHidden.UseVisualStyleBackColor = True
        '
        'chkOptional
        '
        Me.chkOptional.AutoSize = True
        Me.chkOptional.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsRevenueItemsOptional, "IsOptional", True))
        Me.chkOptional.Location = New System.Drawing.Point(239, 265)
        Me.chkOptional.Name = "chkOptional"
        Me.chkOptional.Size = New System.Drawing.Size(209, 19)
        Me.chkOptional.TabIndex = 47
        Me.chkOptional.Text = "Related Revenue Item is Optional"
        Me.chkOptional.UseVisualStyleBackColor = True
        '
        'picDescr
        '
        Me.picDescr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picDescr.Image = CType(resources.GetObject("picDescr.Image"), System.Drawing.Image)
        Me.picDescr.Location = New System.Drawing.Point(696, 80)
        Me.picDescr.Name = "picDescr"
        Me.picDescr.Size = New System.Drawing.Size(21, 20)
        Me.picDescr.TabIndex = 45
        Me.picDescr.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDescr, "This will appear on invoices in the description field for the line item.")
        '
        'picAction
        '
        Me.picAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAction.Image = CType(resources.GetObject("picAction.Image"), System.Drawing.Image)
        Me.picAction.Location = New System.Drawing.Point(696, 206)
        Me.picAction.Name = "picAction"
        Me.picAction.Size = New System.Drawing.Size(21, 20)
        Me.picAction.TabIndex = 42
        Me.picAction.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAction, resources.GetString("picAction.ToolTip"))
        '
        'ddAction
        '
        Me.ddAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAction.FormattingEnabled = True
        Me.ddAction.Location = New System.Drawing.Point(240, 205)
        Me.ddAction.Name = "ddAction"
        Me.ddAction.Size = New System.Drawing.Size(454, 23)
        Me.ddAction.TabIndex = 7
        '
        'chkOptOut
        '
        Me.chkOptOut.AutoSize = True
        Me.chkOptOut.Location = New System.Drawing.Point(481, 268)
        Me.chkOptOut.Name = "chkOptOut"
        Me.chkOptOut.Size = New System.Drawing.Size(125, 19)
        Me.chkOptOut.TabIndex = 9
        Me.chkOptOut.Text = "Opt Out As Default"
        Me.chkOptOut.UseVisualStyleBackColor = True
        Me.chkOptOut.Visible = False
        '
        'chkOptIn
        '
        Me.chkOptIn.AutoSize = True
        Me.chkOptIn.Location = New System.Drawing.Point(239, 284)
        Me.chkOptIn.Name = "chkOptIn"
        Me.chkOptIn.Size = New System.Drawing.Size(438, 19)
        Me.chkOptIn.TabIndex = 8
        Me.chkOptIn.Text = "Users Must Opt In As Default (Related Revenue Item not selected by default)"
        Me.chkOptIn.UseVisualStyleBackColor = True
        '
        'ddRelatedRevenueItem
        '
        Me.ddRelatedRevenueItem.DataSource = Me.RelatedRevenueItemsBindingSource
        Me.ddRelatedRevenueItem.DisplayMember = "ItemName"
        Me.ddRelatedRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddRelatedRevenueItem.FormattingEnabled = True
        Me.ddRelatedRevenueItem.Location = New System.Drawing.Point(240, 79)
        Me.ddRelatedRevenueItem.Name = "ddRelatedRevenueItem"
        Me.ddRelatedRevenueItem.Size = New System.Drawing.Size(454, 23)
        Me.ddRelatedRevenueItem.TabIndex = 2
        Me.ddRelatedRevenueItem.ValueMember = "ItemNum"
        '
        'RelatedRevenueItemsBindingSource
        '
        Me.RelatedRevenueItemsBindingSource.DataMember = "RevenueItems"
        Me.RelatedRevenueItemsBindingSource.DataSource = Me.DsRevenueItemCodes
        '
        'bsActions
        '
        Me.bsActions.DataMember = "Table1"
        Me.bsActions.DataSource = Me.dsActions
        '
        'dsActions
        '
        Me.dsActions.DataSetName = "NewDataSet"
        Me.dsActions.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Name"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Value"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgData)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 425)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(725, 164)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "All Records:"
        '
        'dgData
        '
        Me.dgData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgData.DataRowTemplate = Me.dataRowTemplate1
        Me.dgData.DataSource = Me.bsRevenueItemsOptional
        Me.dgData.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgData.Location = New System.Drawing.Point(8, 24)
        Me.dgData.Name = "dgData"
        Me.dgData.ReadOnly = True
        Me.dgData.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgData.Size = New System.Drawing.Size(706, 133)
        Me.dgData.TabIndex = 0
        Me.dgData.Trimming = System.Drawing.StringTrimming.None
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 0
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.VisibleIndex = 1
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 2
        Me.colDescr.Width = 350
        '
        'colFlatAmount
        '
        Me.colFlatAmount.FormatSpecifier = "c"
        Me.colFlatAmount.Title = "Flat Amount"
        Me.colFlatAmount.VisibleIndex = 3
        '
        'colPercentOfLineItemAmount
        '
        Me.colPercentOfLineItemAmount.FormatSpecifier = "c"
        Me.colPercentOfLineItemAmount.Title = "Percen tOf LineItem Amount"
        Me.colPercentOfLineItemAmount.VisibleIndex = 4
        Me.colPercentOfLineItemAmount.Width = 229
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 5
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 6
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 7
        '
        'colIsOptional
        '
        Me.colIsOptional.Title = "Is Optional"
        Me.colIsOptional.VisibleIndex = 8
        '
        'colIsHidden
        '
        Me.colIsHidden.Title = "Hide in E-mail"
        Me.colIsHidden.VisibleIndex = 9
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "Select * From RevenueItemsOptional"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 150, "Descr"), New System.Data.SqlClient.SqlParameter("@FlatAmount", System.Data.SqlDbType.Float, 8, "FlatAmount"), New System.Data.SqlClient.SqlParameter("@PercentOfLineItemAmount", System.Data.SqlDbType.Float, 8, "PercentOfLineItemAmount"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy")})
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@ItemNum", System.Data.SqlDbType.Int, 4, "ItemNum"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 150, "Descr"), New System.Data.SqlClient.SqlParameter("@FlatAmount", System.Data.SqlDbType.Float, 8, "FlatAmount"), New System.Data.SqlClient.SqlParameter("@PercentOfLineItemAmount", System.Data.SqlDbType.Float, 8, "PercentOfLineItemAmount"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 50, "ChangedBy"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Descr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 150, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_FlatAmount", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "FlatAmount", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_FlatAmount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_PercentOfLineItemAmount", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "PercentOfLineItemAmount", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_PercentOfLineItemAmount", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PercentOfLineItemAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ItemNum", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_Descr", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_FlatAmount", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "FlatAmount", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_FlatAmount", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FlatAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_PercentOfLineItemAmount", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "PercentOfLineItemAmount", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_PercentOfLineItemAmount", System.Data.SqlDbType.Float, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PercentOfLineItemAmount", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateCreated", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_DateChanged", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@IsNull_ChangedBy", System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, True, Nothing, "", "", ""), New System.Data.SqlClient.SqlParameter("@Original_ChangedBy", System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ChangedBy", System.Data.DataRowVersion.Original, Nothing)})
        '
        'daRevenueItemsOptional
        '
        Me.daRevenueItemsOptional.DeleteCommand = Me.SqlDeleteCommand1
        Me.daRevenueItemsOptional.InsertCommand = Me.SqlInsertCommand1
        Me.daRevenueItemsOptional.SelectCommand = Me.SqlSelectCommand2
        Me.daRevenueItemsOptional.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItemsOptional", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("FlatAmount", "FlatAmount"), New System.Data.Common.DataColumnMapping("PercentOfLineItemAmount", "PercentOfLineItemAmount"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy")})})
        Me.daRevenueItemsOptional.UpdateCommand = Me.SqlUpdateCommand1
        '
        'cmdNew
        '
        Me.cmdNew.AutoSize = True
        Me.cmdNew.Location = New System.Drawing.Point(16, 33)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 30)
        Me.cmdNew.TabIndex = 36
        Me.cmdNew.Text = "New"
        '
        'cmdSave
        '
        Me.cmdSave.AutoSize = True
        Me.cmdSave.Location = New System.Drawing.Point(96, 33)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 30)
        Me.cmdSave.TabIndex = 37
        Me.cmdSave.Text = "Save"
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.Location = New System.Drawing.Point(176, 33)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 30)
        Me.cmdDelete.TabIndex = 38
        Me.cmdDelete.Text = "Delete"
        '
        'cmdClose
        '
        Me.cmdClose.AutoSize = True
        Me.cmdClose.Location = New System.Drawing.Point(256, 33)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 30)
        Me.cmdClose.TabIndex = 39
        Me.cmdClose.Text = "Close"
        '
        'RevenueItemsOptionalTableAdapter
        '
        Me.RevenueItemsOptionalTableAdapter.ClearBeforeFill = True
        '
        'frmRevenueItemsOptionalCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 590)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmRevenueItemsOptionalCodes"
        Me.Text = "Related Revenue Items"
        CType(Me.bsRevenueItemsOptional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueItemsOptional, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RevenueItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueItemCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.bsAdjustmentTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDescr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RelatedRevenueItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PaymentTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtFlatAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtPercentOfLineItemAmount As System.Windows.Forms.TextBox
    Friend WithEvents dteDateCreated As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteDateChangedDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents DsRevenueItemCodes As dsRevenueItemCodes
    Friend WithEvents RevenueItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents bsRevenueItemsOptional As System.Windows.Forms.BindingSource
    Friend WithEvents DsRevenueItemsOptional As Belbenix.dsRevenueItemsOptional
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daRevenueItemsOptional As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ddAction As System.Windows.Forms.ComboBox
    Friend WithEvents chkOptOut As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptIn As System.Windows.Forms.CheckBox
    Friend WithEvents ddRelatedRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents RelatedRevenueItemsBindingSource As System.Windows.Forms.BindingSource
    Private WithEvents dgData As Xceed.Grid.GridControl
    Private WithEvents colID As Xceed.Grid.DataBoundColumn
    Private WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Private WithEvents colFlatAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colPercentOfLineItemAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colIsOptional As Xceed.Grid.DataBoundColumn
    Private WithEvents colIsHidden As Xceed.Grid.DataBoundColumn
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents celldataRowTemplate1ID As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1FlatAmount As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1PercentOfLineItemAmount As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Private WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Private WithEvents cellColumnManagerRow1ID As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1FlatAmount As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PercentOfLineItemAmount As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents bsActions As System.Windows.Forms.BindingSource
    Friend WithEvents dsActions As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents picDescr As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picAction As System.Windows.Forms.PictureBox
    Friend WithEvents PaymentTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents chkOptional As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsHidden As System.Windows.Forms.CheckBox
    Friend WithEvents RevenueItemsOptionalTableAdapter As Belbenix.dsRevenueItemsOptionalTableAdapters.RevenueItemsOptionalTableAdapter
    Friend WithEvents chkIsCustomAmount As CheckBox
    Friend WithEvents chkUseOriginalApplyDate As CheckBox
    Friend WithEvents ddAdjustmentType As ComboBox
    Friend WithEvents AdjustmentTypeLabel As Label
    Friend WithEvents bsAdjustmentTypes As BindingSource
    Friend WithEvents cbInactive As CheckBox
End Class
