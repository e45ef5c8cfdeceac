<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceWriteOff
    Inherits Belbenix.WC_WindowsForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoiceWriteOff))
        Me.cmdSelectInvoices = New System.Windows.Forms.Button()
        Me.daInvoiceLineItem = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dteAdjustmentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.ddAdjustmentType = New System.Windows.Forms.ComboBox()
        Me.DsAdjustmentTypes1 = New Belbenix.dsAdjustmentTypes()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.daAdjustmentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgLineItems = New Xceed.Grid.GridControl()
        Me.colAdjustedAmountDue = New Xceed.Grid.DataBoundColumn()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colReportName = New Xceed.Grid.DataBoundColumn()
        Me.colMember = New Xceed.Grid.DataBoundColumn()
        Me.colLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colItem = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colQuantity = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colOptions = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn()
        Me.colBillingID = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1AdjustedAmountDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ReportName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Member = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1LineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Item = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Quantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Options = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_StartPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ServicePeriod_EndPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommissionPercent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CommissionAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1EventSignUpID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BillingID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PledgeID = New Xceed.Grid.DataCell()
        Me.DsInvoiceWriteOff1 = New Belbenix.dsInvoiceWriteOff()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1AdjustedAmountDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ReportName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Member = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1LineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Item = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Options = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommissionPercent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CommissionAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BillingID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsInvoiceWriteOff1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSelectInvoices
        '
        Me.cmdSelectInvoices.Location = New System.Drawing.Point(12, 185)
        Me.cmdSelectInvoices.Name = "cmdSelectInvoices"
        Me.cmdSelectInvoices.Size = New System.Drawing.Size(146, 23)
        Me.cmdSelectInvoices.TabIndex = 1
        Me.cmdSelectInvoices.Text = "Select Invoices"
        '
        'daInvoiceLineItem
        '
        Me.daInvoiceLineItem.SelectCommand = Me.SqlSelectCommand1
        Me.daInvoiceLineItem.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoiceLineItem", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AdjustedAmountDue", "AdjustedAmountDue"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("ReportName", "ReportName"), New System.Data.Common.DataColumnMapping("Member", "Member"), New System.Data.Common.DataColumnMapping("LineItemID", "LineItemID"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("Item", "Item"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriod", "ServicePeriod_StartPeriod"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriod", "ServicePeriod_EndPeriod"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("CommissionAmount", "CommissionAmount"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("BillingID", "BillingID"), New System.Data.Common.DataColumnMapping("PledgeID", "PledgeID")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 16)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Invoices To Write Off"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 16)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "WRITE OFF INVOICES"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDescr)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.dteApplyDate)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtBatchNumber)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dteAdjustmentDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtRefno)
        Me.GroupBox1.Controls.Add(Me.ddAdjustmentType)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 147)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adjustment Information"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(390, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(279, 16)
        Me.Label6.TabIndex = 141
        Me.Label6.Text = "Adjustment Description (Notes)"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(392, 35)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(330, 103)
        Me.txtDescr.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(142, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 16)
        Me.Label12.TabIndex = 139
        Me.Label12.Text = "Apply Date"
        '
        'dteApplyDate
        '
        Me.dteApplyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteApplyDate.Location = New System.Drawing.Point(142, 75)
        Me.dteApplyDate.Name = "dteApplyDate"
        Me.dteApplyDate.Size = New System.Drawing.Size(128, 23)
        Me.dteApplyDate.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(226, 99)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 16)
        Me.Label17.TabIndex = 137
        Me.Label17.Text = "Batch Number"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(226, 115)
        Me.txtBatchNumber.MaxLength = 100
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.ReadOnly = True
        Me.txtBatchNumber.Size = New System.Drawing.Size(160, 23)
        Me.txtBatchNumber.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 135
        Me.Label3.Text = "Adjustment Date"
        '
        'dteAdjustmentDate
        '
        Me.dteAdjustmentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteAdjustmentDate.Location = New System.Drawing.Point(6, 75)
        Me.dteAdjustmentDate.Name = "dteAdjustmentDate"
        Me.dteAdjustmentDate.Size = New System.Drawing.Size(120, 23)
        Me.dteAdjustmentDate.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "Reference Number"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 16)
        Me.Label4.TabIndex = 131
        Me.Label4.Text = "Adjustment Type"
        '
        'txtRefno
        '
        Me.txtRefno.Location = New System.Drawing.Point(4, 115)
        Me.txtRefno.Name = "txtRefno"
        Me.txtRefno.Size = New System.Drawing.Size(216, 23)
        Me.txtRefno.TabIndex = 3
        '
        'ddAdjustmentType
        '
        Me.ddAdjustmentType.DataSource = Me.DsAdjustmentTypes1
        Me.ddAdjustmentType.DisplayMember = "AdjustmentType.AdjustmentType"
        Me.ddAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdjustmentType.FormattingEnabled = True
        Me.ddAdjustmentType.Location = New System.Drawing.Point(6, 35)
        Me.ddAdjustmentType.MaxLength = 100
        Me.ddAdjustmentType.Name = "ddAdjustmentType"
        Me.ddAdjustmentType.Size = New System.Drawing.Size(380, 24)
        Me.ddAdjustmentType.TabIndex = 0
        Me.ddAdjustmentType.ValueMember = "AdjustmentType.AdjustmentTypeID"
        '
        'DsAdjustmentTypes1
        '
        Me.DsAdjustmentTypes1.DataSetName = "dsAdjustmentTypes"
        Me.DsAdjustmentTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsAdjustmentTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(12, 479)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(146, 23)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "Write Off Invoices"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(164, 479)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(146, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem4, Me.MenuItem3, Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Select All"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "Removed Selected Invoices"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "View Selected Invoices"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "View Selected Profiles"
        '
        'daAdjustmentTypes
        '
        Me.daAdjustmentTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAdjustmentTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daAdjustmentTypes.SelectCommand = Me.SqlCommand1
        Me.daAdjustmentTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdjustmentType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AdjustmentTypeID", "AdjustmentTypeID"), New System.Data.Common.DataColumnMapping("AdjustmentType", "AdjustmentType"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("GLAccountNum", "GLAccountNum"), New System.Data.Common.DataColumnMapping("NormalBalance", "NormalBalance"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged")})})
        Me.daAdjustmentTypes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged")})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT AdjustmentTypeID, AdjustmentType, Descr, GLAccountNum, NormalBalance, Date" & _
    "Created, DateChanged FROM AdjustmentType"
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", System.Data.SqlDbType.Int, 4, "AdjustmentTypeID")})
        '
        'dgLineItems
        '
        Me.dgLineItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLineItems.Columns.Add(Me.colAdjustedAmountDue)
        Me.dgLineItems.Columns.Add(Me.colItemName)
        Me.dgLineItems.Columns.Add(Me.colProfileID)
        Me.dgLineItems.Columns.Add(Me.colReportName)
        Me.dgLineItems.Columns.Add(Me.colMember)
        Me.dgLineItems.Columns.Add(Me.colLineItemID)
        Me.dgLineItems.Columns.Add(Me.colInvoiceNum)
        Me.dgLineItems.Columns.Add(Me.colItem)
        Me.dgLineItems.Columns.Add(Me.colItemNum)
        Me.dgLineItems.Columns.Add(Me.colUnitPrice)
        Me.dgLineItems.Columns.Add(Me.colQuantity)
        Me.dgLineItems.Columns.Add(Me.colBasePrice)
        Me.dgLineItems.Columns.Add(Me.colFlatFee)
        Me.dgLineItems.Columns.Add(Me.colDescr)
        Me.dgLineItems.Columns.Add(Me.colAmount)
        Me.dgLineItems.Columns.Add(Me.colTaxable)
        Me.dgLineItems.Columns.Add(Me.colOptions)
        Me.dgLineItems.Columns.Add(Me.colDateCreated)
        Me.dgLineItems.Columns.Add(Me.colDateChanged)
        Me.dgLineItems.Columns.Add(Me.colChangedBy)
        Me.dgLineItems.Columns.Add(Me.colSoldBy)
        Me.dgLineItems.Columns.Add(Me.colApplyDate)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgLineItems.Columns.Add(Me.colCommissionPercent)
        Me.dgLineItems.Columns.Add(Me.colCommissionAmount)
        Me.dgLineItems.Columns.Add(Me.colEventSignUpID)
        Me.dgLineItems.Columns.Add(Me.colBillingID)
        Me.dgLineItems.Columns.Add(Me.colPledgeID)
        Me.dgLineItems.DataMember = "InvoiceLineItem"
        Me.dgLineItems.DataRowTemplate = Me.dataRowTemplate1
        Me.dgLineItems.DataSource = Me.DsInvoiceWriteOff1
        Me.dgLineItems.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgLineItems.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgLineItems.Location = New System.Drawing.Point(12, 238)
        Me.dgLineItems.Name = "dgLineItems"
        Me.dgLineItems.ReadOnly = True
        Me.dgLineItems.Size = New System.Drawing.Size(728, 235)
        Me.dgLineItems.TabIndex = 125
        '
        'colAdjustedAmountDue
        '
        Me.colAdjustedAmountDue.FormatSpecifier = "c"
        Me.colAdjustedAmountDue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAdjustedAmountDue.Title = "Adjusted Amount Due"
        Me.colAdjustedAmountDue.VisibleIndex = 2
        Me.colAdjustedAmountDue.Width = 198
        Me.colAdjustedAmountDue.Initialize("AdjustedAmountDue")
        '
        'colItemName
        '
        Me.colItemName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemName.Title = "Revenue Item"
        Me.colItemName.VisibleIndex = 1
        Me.colItemName.Width = 252
        Me.colItemName.Initialize("ItemName")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 7
        Me.colProfileID.Initialize("ProfileID")
        '
        'colReportName
        '
        Me.colReportName.SortDirection = Xceed.Grid.SortDirection.None
        Me.colReportName.Title = "Report Name"
        Me.colReportName.VisibleIndex = 0
        Me.colReportName.Width = 255
        Me.colReportName.Initialize("ReportName")
        '
        'colMember
        '
        Me.colMember.SortDirection = Xceed.Grid.SortDirection.None
        Me.colMember.Title = "Member"
        Me.colMember.VisibleIndex = 4
        Me.colMember.Initialize("Member")
        '
        'colLineItemID
        '
        Me.colLineItemID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colLineItemID.Title = "Line Item ID"
        Me.colLineItemID.VisibleIndex = 5
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceNum.Title = "Invoice Num"
        Me.colInvoiceNum.VisibleIndex = 6
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colItem
        '
        Me.colItem.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItem.Title = "Item"
        Me.colItem.Visible = False
        Me.colItem.VisibleIndex = 8
        Me.colItem.Initialize("Item")
        '
        'colItemNum
        '
        Me.colItemNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colItemNum.Title = "Item Num"
        Me.colItemNum.VisibleIndex = 9
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FormatSpecifier = "c"
        Me.colUnitPrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 10
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colQuantity
        '
        Me.colQuantity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 11
        Me.colQuantity.Initialize("Quantity")
        '
        'colBasePrice
        '
        Me.colBasePrice.FormatSpecifier = "c"
        Me.colBasePrice.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBasePrice.Title = "Base Price"
        Me.colBasePrice.VisibleIndex = 12
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.FormatSpecifier = "c"
        Me.colFlatFee.SortDirection = Xceed.Grid.SortDirection.None
        Me.colFlatFee.Title = "Flat Fee"
        Me.colFlatFee.VisibleIndex = 13
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 14
        Me.colDescr.Width = 305
        Me.colDescr.Initialize("Descr")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount.Title = "Original Line Item Amount"
        Me.colAmount.VisibleIndex = 3
        Me.colAmount.Width = 233
        Me.colAmount.Initialize("Amount")
        '
        'colTaxable
        '
        Me.colTaxable.SortDirection = Xceed.Grid.SortDirection.None
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 15
        Me.colTaxable.Initialize("Taxable")
        '
        'colOptions
        '
        Me.colOptions.SortDirection = Xceed.Grid.SortDirection.None
        Me.colOptions.Title = "Options"
        Me.colOptions.VisibleIndex = 16
        Me.colOptions.Width = 245
        Me.colOptions.Initialize("Options")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 17
        Me.colDateCreated.Width = 111
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 18
        Me.colDateChanged.Width = 116
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 19
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colSoldBy.Title = "SoldBy"
        Me.colSoldBy.Visible = False
        Me.colSoldBy.VisibleIndex = 20
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 21
        Me.colApplyDate.Width = 150
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 22
        Me.colServicePeriod_StartPeriod.Width = 213
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.SortDirection = Xceed.Grid.SortDirection.None
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 23
        Me.colServicePeriod_EndPeriod.Width = 256
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCommissionPercent.Title = "Commission Percent"
        Me.colCommissionPercent.VisibleIndex = 24
        Me.colCommissionPercent.Width = 154
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.FormatSpecifier = "c"
        Me.colCommissionAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCommissionAmount.Title = "Commission Amount"
        Me.colCommissionAmount.VisibleIndex = 25
        Me.colCommissionAmount.Width = 151
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.VisibleIndex = 26
        Me.colEventSignUpID.Width = 130
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colBillingID
        '
        Me.colBillingID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.VisibleIndex = 27
        Me.colBillingID.Initialize("BillingID")
        '
        'colPledgeID
        '
        Me.colPledgeID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.VisibleIndex = 28
        Me.colPledgeID.Initialize("PledgeID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AdjustedAmountDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ReportName)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Member)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1LineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Item)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ItemNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1UnitPrice)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Quantity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BasePrice)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1FlatFee)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Descr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Taxable)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Options)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1SoldBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ApplyDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_StartPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ServicePeriod_EndPeriod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionPercent)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CommissionAmount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BillingID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PledgeID)
        '
        'celldataRowTemplate1AdjustedAmountDue
        '
        Me.celldataRowTemplate1AdjustedAmountDue.Initialize("AdjustedAmountDue")
        '
        'celldataRowTemplate1ItemName
        '
        Me.celldataRowTemplate1ItemName.Initialize("ItemName")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1ReportName
        '
        Me.celldataRowTemplate1ReportName.Initialize("ReportName")
        '
        'celldataRowTemplate1Member
        '
        Me.celldataRowTemplate1Member.Initialize("Member")
        '
        'celldataRowTemplate1LineItemID
        '
        Me.celldataRowTemplate1LineItemID.Initialize("LineItemID")
        '
        'celldataRowTemplate1InvoiceNum
        '
        Me.celldataRowTemplate1InvoiceNum.Initialize("InvoiceNum")
        '
        'celldataRowTemplate1Item
        '
        Me.celldataRowTemplate1Item.Initialize("Item")
        '
        'celldataRowTemplate1ItemNum
        '
        Me.celldataRowTemplate1ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate1UnitPrice
        '
        Me.celldataRowTemplate1UnitPrice.Initialize("UnitPrice")
        '
        'celldataRowTemplate1Quantity
        '
        Me.celldataRowTemplate1Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate1BasePrice
        '
        Me.celldataRowTemplate1BasePrice.Initialize("BasePrice")
        '
        'celldataRowTemplate1FlatFee
        '
        Me.celldataRowTemplate1FlatFee.Initialize("FlatFee")
        '
        'celldataRowTemplate1Descr
        '
        Me.celldataRowTemplate1Descr.Initialize("Descr")
        '
        'celldataRowTemplate1Amount
        '
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1Taxable
        '
        Me.celldataRowTemplate1Taxable.Initialize("Taxable")
        '
        'celldataRowTemplate1Options
        '
        Me.celldataRowTemplate1Options.Initialize("Options")
        '
        'celldataRowTemplate1DateCreated
        '
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate1DateChanged
        '
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate1ChangedBy
        '
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate1SoldBy
        '
        Me.celldataRowTemplate1SoldBy.Initialize("SoldBy")
        '
        'celldataRowTemplate1ApplyDate
        '
        Me.celldataRowTemplate1ApplyDate.Initialize("ApplyDate")
        '
        'celldataRowTemplate1ServicePeriod_StartPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'celldataRowTemplate1ServicePeriod_EndPeriod
        '
        Me.celldataRowTemplate1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'celldataRowTemplate1CommissionPercent
        '
        Me.celldataRowTemplate1CommissionPercent.Initialize("CommissionPercent")
        '
        'celldataRowTemplate1CommissionAmount
        '
        Me.celldataRowTemplate1CommissionAmount.Initialize("CommissionAmount")
        '
        'celldataRowTemplate1EventSignUpID
        '
        Me.celldataRowTemplate1EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate1BillingID
        '
        Me.celldataRowTemplate1BillingID.Initialize("BillingID")
        '
        'celldataRowTemplate1PledgeID
        '
        Me.celldataRowTemplate1PledgeID.Initialize("PledgeID")
        '
        'DsInvoiceWriteOff1
        '
        Me.DsInvoiceWriteOff1.DataSetName = "dsInvoiceWriteOff"
        Me.DsInvoiceWriteOff1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AdjustedAmountDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ReportName)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Member)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1LineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Item)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ItemNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1UnitPrice)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Quantity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BasePrice)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1FlatFee)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Descr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Taxable)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Options)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1SoldBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ApplyDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_StartPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ServicePeriod_EndPeriod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionPercent)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CommissionAmount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BillingID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PledgeID)
        '
        'cellColumnManagerRow1AdjustedAmountDue
        '
        Me.cellColumnManagerRow1AdjustedAmountDue.Initialize("AdjustedAmountDue")
        '
        'cellColumnManagerRow1ItemName
        '
        Me.cellColumnManagerRow1ItemName.Initialize("ItemName")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1ReportName
        '
        Me.cellColumnManagerRow1ReportName.Initialize("ReportName")
        '
        'cellColumnManagerRow1Member
        '
        Me.cellColumnManagerRow1Member.Initialize("Member")
        '
        'cellColumnManagerRow1LineItemID
        '
        Me.cellColumnManagerRow1LineItemID.Initialize("LineItemID")
        '
        'cellColumnManagerRow1InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow1Item
        '
        Me.cellColumnManagerRow1Item.Initialize("Item")
        '
        'cellColumnManagerRow1ItemNum
        '
        Me.cellColumnManagerRow1ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow1UnitPrice
        '
        Me.cellColumnManagerRow1UnitPrice.Initialize("UnitPrice")
        '
        'cellColumnManagerRow1Quantity
        '
        Me.cellColumnManagerRow1Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow1BasePrice
        '
        Me.cellColumnManagerRow1BasePrice.Initialize("BasePrice")
        '
        'cellColumnManagerRow1FlatFee
        '
        Me.cellColumnManagerRow1FlatFee.Initialize("FlatFee")
        '
        'cellColumnManagerRow1Descr
        '
        Me.cellColumnManagerRow1Descr.Initialize("Descr")
        '
        'cellColumnManagerRow1Amount
        '
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        '
        'cellColumnManagerRow1Taxable
        '
        Me.cellColumnManagerRow1Taxable.Initialize("Taxable")
        '
        'cellColumnManagerRow1Options
        '
        Me.cellColumnManagerRow1Options.Initialize("Options")
        '
        'cellColumnManagerRow1DateCreated
        '
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow1DateChanged
        '
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow1ChangedBy
        '
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow1SoldBy
        '
        Me.cellColumnManagerRow1SoldBy.Initialize("SoldBy")
        '
        'cellColumnManagerRow1ApplyDate
        '
        Me.cellColumnManagerRow1ApplyDate.Initialize("ApplyDate")
        '
        'cellColumnManagerRow1ServicePeriod_StartPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'cellColumnManagerRow1ServicePeriod_EndPeriod
        '
        Me.cellColumnManagerRow1ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'cellColumnManagerRow1CommissionPercent
        '
        Me.cellColumnManagerRow1CommissionPercent.Initialize("CommissionPercent")
        '
        'cellColumnManagerRow1CommissionAmount
        '
        Me.cellColumnManagerRow1CommissionAmount.Initialize("CommissionAmount")
        '
        'cellColumnManagerRow1EventSignUpID
        '
        Me.cellColumnManagerRow1EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow1BillingID
        '
        Me.cellColumnManagerRow1BillingID.Initialize("BillingID")
        '
        'cellColumnManagerRow1PledgeID
        '
        Me.cellColumnManagerRow1PledgeID.Initialize("PledgeID")
        '
        'frmInvoiceWriteOff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 522)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgLineItems)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSelectInvoices)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmInvoiceWriteOff"
        Me.Text = "Write Off Invoices"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsInvoiceWriteOff1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSelectInvoices As System.Windows.Forms.Button
    Friend WithEvents daInvoiceLineItem As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dteApplyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteAdjustmentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRefno As System.Windows.Forms.TextBox
    Friend WithEvents ddAdjustmentType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents DsAdjustmentTypes1 As Belbenix.dsAdjustmentTypes
    Friend WithEvents daAdjustmentTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgLineItems As Xceed.Grid.GridControl
    Friend WithEvents colAdjustedAmountDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMember As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOptions As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_StartPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_EndPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionPercent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBillingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1AdjustedAmountDue As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ReportName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Member As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1LineItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Item As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Quantity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BasePrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FlatFee As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Taxable As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Options As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SoldBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_StartPeriod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_EndPeriod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CommissionPercent As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CommissionAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventSignUpID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PledgeID As Xceed.Grid.DataCell
    Friend WithEvents DsInvoiceWriteOff1 As Belbenix.dsInvoiceWriteOff
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1AdjustedAmountDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Member As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1LineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Item As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Quantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FlatFee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Taxable As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Options As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SoldBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ServicePeriod_StartPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ServicePeriod_EndPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CommissionPercent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CommissionAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PledgeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
End Class
