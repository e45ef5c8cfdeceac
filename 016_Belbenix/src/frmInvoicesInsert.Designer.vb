Imports BelreNo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoicesInsert
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustComments As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddTerms As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPO As System.Windows.Forms.TextBox
    Friend WithEvents ddShipVia As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstProfileIDs As System.Windows.Forms.ListBox
    Friend WithEvents daOneTimeInvoiceLineItem As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daOneTimeInvoice As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsOneTimeInvoice1 As Belbenix.dsOneTimeInvoice
    Friend WithEvents dgLineItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2LineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2LineItemID As Xceed.Grid.DataCell
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents colItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Item As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Item As Xceed.Grid.DataCell
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ItemNum As Xceed.Grid.DataCell
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Quantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Quantity As Xceed.Grid.DataCell
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2BasePrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2BasePrice As Xceed.Grid.DataCell
    Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2FlatFee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2FlatFee As Xceed.Grid.DataCell
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Descr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Descr As Xceed.Grid.DataCell
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Amount As Xceed.Grid.DataCell
    Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Taxable As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Taxable As Xceed.Grid.DataCell
    Friend WithEvents colOptions As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2Options As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Options As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2DateCreated As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2DateChanged As Xceed.Grid.DataCell
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2SoldBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2SoldBy As Xceed.Grid.DataCell
    Friend WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ApplyDate As Xceed.Grid.DataCell
    Friend WithEvents colServicePeriod_StartPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ServicePeriod_StartPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ServicePeriod_StartPeriod As Xceed.Grid.DataCell
    Friend WithEvents colServicePeriod_EndPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2ServicePeriod_EndPeriod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ServicePeriod_EndPeriod As Xceed.Grid.DataCell
    Friend WithEvents colCommissionPercent As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2CommissionPercent As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2CommissionPercent As Xceed.Grid.DataCell
    Friend WithEvents colCommissionAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2CommissionAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2CommissionAmount As Xceed.Grid.DataCell
    Friend WithEvents colEventSignUpID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2EventSignUpID As Xceed.Grid.DataCell
    Friend WithEvents colBillingID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2BillingID As Xceed.Grid.DataCell
    Friend WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow2PledgeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2PledgeID As Xceed.Grid.DataCell
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents DsRevenueItemPickList1 As Belbenix.dsRevenueItemPickList
    Friend WithEvents daRevenueItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand5 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUserPickList1 As Belbenix.dsUserPickList
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents dgProfiles As Xceed.Grid.GridControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoicesInsert))
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.DsOneTimeInvoice1 = New Belbenix.dsOneTimeInvoice()
        Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
        Me.txtRefNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.txtCustComments = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPO = New System.Windows.Forms.TextBox()
        Me.ddTerms = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ddShipVia = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.daOneTimeInvoiceLineItem = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lstProfileIDs = New System.Windows.Forms.ListBox()
        Me.daOneTimeInvoice = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.dgLineItems = New Xceed.Grid.GridControl()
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
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2LineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Item = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Quantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Options = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SoldBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ServicePeriod_StartPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ServicePeriod_EndPeriod = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CommissionPercent = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CommissionAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventSignUpID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2BillingID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PledgeID = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2LineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Item = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Options = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SoldBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ServicePeriod_StartPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ServicePeriod_EndPeriod = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CommissionPercent = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CommissionAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2BillingID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.dgProfiles = New Xceed.Grid.GridControl()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.DsUserPickList1 = New Belbenix.dsUserPickList()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        CType(Me.DsOneTimeInvoice1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 14)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Invoice Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 14)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "Date Due"
        '
        'dteInvoiceDate
        '
        Me.dteInvoiceDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsOneTimeInvoice1, "Invoice.InvoiceDate", True))
        Me.dteInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteInvoiceDate.Location = New System.Drawing.Point(8, 56)
        Me.dteInvoiceDate.Name = "dteInvoiceDate"
        Me.dteInvoiceDate.Size = New System.Drawing.Size(112, 22)
        Me.dteInvoiceDate.TabIndex = 1
        '
        'DsOneTimeInvoice1
        '
        Me.DsOneTimeInvoice1.DataSetName = "dsOneTimeInvoice"
        Me.DsOneTimeInvoice1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsOneTimeInvoice1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dteDateDue
        '
        Me.dteDateDue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsOneTimeInvoice1, "Invoice.DateDue", True))
        Me.dteDateDue.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteDateDue.Location = New System.Drawing.Point(128, 56)
        Me.dteDateDue.Name = "dteDateDue"
        Me.dteDateDue.Size = New System.Drawing.Size(112, 22)
        Me.dteDateDue.TabIndex = 2
        '
        'txtRefNo
        '
        Me.txtRefNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.ReferenceNum", True))
        Me.txtRefNo.Location = New System.Drawing.Point(248, 56)
        Me.txtRefNo.MaxLength = 100
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.Size = New System.Drawing.Size(120, 22)
        Me.txtRefNo.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(248, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 14)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Reference Number"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 14)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Invoice Memo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(384, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 14)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Customer Comments"
        '
        'txtMemo
        '
        Me.txtMemo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.Memo", True))
        Me.txtMemo.Location = New System.Drawing.Point(8, 96)
        Me.txtMemo.MaxLength = 2000
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Size = New System.Drawing.Size(360, 32)
        Me.txtMemo.TabIndex = 20
        '
        'txtCustComments
        '
        Me.txtCustComments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.CustComments", True))
        Me.txtCustComments.Location = New System.Drawing.Point(384, 96)
        Me.txtCustComments.MaxLength = 2000
        Me.txtCustComments.Multiline = True
        Me.txtCustComments.Name = "txtCustComments"
        Me.txtCustComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustComments.Size = New System.Drawing.Size(360, 32)
        Me.txtCustComments.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(160, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 14)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "PO#"
        '
        'txtPO
        '
        Me.txtPO.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.PO", True))
        Me.txtPO.Location = New System.Drawing.Point(160, 144)
        Me.txtPO.MaxLength = 50
        Me.txtPO.Name = "txtPO"
        Me.txtPO.Size = New System.Drawing.Size(128, 22)
        Me.txtPO.TabIndex = 23
        '
        'ddTerms
        '
        Me.ddTerms.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.Terms", True))
        Me.ddTerms.Items.AddRange(New Object() {"", "Due Upon Receipt", "1% 10 Net 30", "2% 10 Net 30", "3% 10 Net 30", "4% 10 Net 30", "4% 10 Net 30", "Net 15", "Net 30", "Net 45", "Net 60", "Net 90"})
        Me.ddTerms.Location = New System.Drawing.Point(8, 144)
        Me.ddTerms.MaxLength = 50
        Me.ddTerms.Name = "ddTerms"
        Me.ddTerms.Size = New System.Drawing.Size(144, 22)
        Me.ddTerms.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 14)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "Terms"
        '
        'ddShipVia
        '
        Me.ddShipVia.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsOneTimeInvoice1, "Invoice.ShipVia", True))
        Me.ddShipVia.Items.AddRange(New Object() {"", "N/A", "Fed Ex", "UPS", "USPS"})
        Me.ddShipVia.Location = New System.Drawing.Point(296, 144)
        Me.ddShipVia.MaxLength = 50
        Me.ddShipVia.Name = "ddShipVia"
        Me.ddShipVia.Size = New System.Drawing.Size(120, 22)
        Me.ddShipVia.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(296, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 14)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "Ship Via"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(8, 496)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(168, 23)
        Me.cmdSave.TabIndex = 30
        Me.cmdSave.Text = "Create Invoices"
        '
        'daOneTimeInvoiceLineItem
        '
        Me.daOneTimeInvoiceLineItem.SelectCommand = Me.SqlSelectCommand1
        Me.daOneTimeInvoiceLineItem.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoiceLineItem", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("LineItemID", "LineItemID"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("Item", "Item"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("Options", "Options"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("SoldBy", "SoldBy"), New System.Data.Common.DataColumnMapping("ApplyDate", "ApplyDate"), New System.Data.Common.DataColumnMapping("ServicePeriod_StartPeriod", "ServicePeriod_StartPeriod"), New System.Data.Common.DataColumnMapping("ServicePeriod_EndPeriod", "ServicePeriod_EndPeriod"), New System.Data.Common.DataColumnMapping("CommissionPercent", "CommissionPercent"), New System.Data.Common.DataColumnMapping("CommissionAmount", "CommissionAmount"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("BillingID", "BillingID"), New System.Data.Common.DataColumnMapping("PledgeID", "PledgeID")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(624, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 14)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "Batch Number"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(624, 56)
        Me.txtBatchNumber.MaxLength = 50
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.ReadOnly = True
        Me.txtBatchNumber.Size = New System.Drawing.Size(120, 22)
        Me.txtBatchNumber.TabIndex = 125
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(380, 14)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "CREATE A ONE TIME INVOICE FOR MULTIPLE PROFILES"
        '
        'lstProfileIDs
        '
        Me.lstProfileIDs.ItemHeight = 14
        Me.lstProfileIDs.Location = New System.Drawing.Point(632, 8)
        Me.lstProfileIDs.Name = "lstProfileIDs"
        Me.lstProfileIDs.Size = New System.Drawing.Size(120, 18)
        Me.lstProfileIDs.TabIndex = 143
        Me.lstProfileIDs.Visible = False
        '
        'daOneTimeInvoice
        '
        Me.daOneTimeInvoice.SelectCommand = Me.SqlSelectCommand2
        Me.daOneTimeInvoice.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Invoice", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("InvoiceDate", "InvoiceDate"), New System.Data.Common.DataColumnMapping("AmountPaid", "AmountPaid"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("BillToName", "BillToName"), New System.Data.Common.DataColumnMapping("BillToAddress1", "BillToAddress1"), New System.Data.Common.DataColumnMapping("BillToAddress2", "BillToAddress2"), New System.Data.Common.DataColumnMapping("BillToCity", "BillToCity"), New System.Data.Common.DataColumnMapping("BillToState", "BillToState"), New System.Data.Common.DataColumnMapping("BillToZip", "BillToZip"), New System.Data.Common.DataColumnMapping("BillToZipExt", "BillToZipExt"), New System.Data.Common.DataColumnMapping("ShipToName", "ShipToName"), New System.Data.Common.DataColumnMapping("ShipToAddress1", "ShipToAddress1"), New System.Data.Common.DataColumnMapping("ShipToAddress2", "ShipToAddress2"), New System.Data.Common.DataColumnMapping("ShipToCity", "ShipToCity"), New System.Data.Common.DataColumnMapping("ShipToState", "ShipToState"), New System.Data.Common.DataColumnMapping("ShipToZip", "ShipToZip"), New System.Data.Common.DataColumnMapping("ShipToZipExt", "ShipToZipExt"), New System.Data.Common.DataColumnMapping("Attention", "Attention"), New System.Data.Common.DataColumnMapping("DateDue", "DateDue"), New System.Data.Common.DataColumnMapping("Terms", "Terms"), New System.Data.Common.DataColumnMapping("PO", "PO"), New System.Data.Common.DataColumnMapping("Rep", "Rep"), New System.Data.Common.DataColumnMapping("ShipVia", "ShipVia"), New System.Data.Common.DataColumnMapping("DiscountType", "DiscountType"), New System.Data.Common.DataColumnMapping("DiscountAmount", "DiscountAmount"), New System.Data.Common.DataColumnMapping("TaxType", "TaxType"), New System.Data.Common.DataColumnMapping("TaxAmount", "TaxAmount"), New System.Data.Common.DataColumnMapping("ShippingCost", "ShippingCost"), New System.Data.Common.DataColumnMapping("TotalCost", "TotalCost"), New System.Data.Common.DataColumnMapping("ReferenceNum", "ReferenceNum"), New System.Data.Common.DataColumnMapping("Memo", "Memo"), New System.Data.Common.DataColumnMapping("CustComments", "CustComments"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("Posted", "Posted"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("Batch_Creation", "Batch_Creation"), New System.Data.Common.DataColumnMapping("Batch_Posting", "Batch_Posting"), New System.Data.Common.DataColumnMapping("InvoiceSent", "InvoiceSent"), New System.Data.Common.DataColumnMapping("DateSent", "DateSent"), New System.Data.Common.DataColumnMapping("SentBy", "SentBy"), New System.Data.Common.DataColumnMapping("CollectionRep", "CollectionRep")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = resources.GetString("SqlSelectCommand2.CommandText")
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'dgLineItems
        '
        Me.dgLineItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.dgLineItems.ContextMenu = Me.ContextMenu1
        Me.dgLineItems.DataMember = "InvoiceLineItem"
        Me.dgLineItems.DataRowTemplate = Me.dataRowTemplate2
        Me.dgLineItems.DataSource = Me.DsOneTimeInvoice1
        Me.dgLineItems.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgLineItems.Location = New System.Drawing.Point(8, 194)
        Me.dgLineItems.Name = "dgLineItems"
        Me.dgLineItems.ReadOnly = False
        Me.dgLineItems.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgLineItems.Size = New System.Drawing.Size(736, 94)
        Me.dgLineItems.TabIndex = 144
        '
        'colLineItemID
        '
        Me.colLineItemID.Title = "LineItemID"
        Me.colLineItemID.Visible = False
        Me.colLineItemID.VisibleIndex = 20
        Me.colLineItemID.Initialize("LineItemID")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.Visible = False
        Me.colInvoiceNum.VisibleIndex = 21
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colItem
        '
        Me.colItem.ReadOnly = True
        Me.colItem.Title = "Revenue Item"
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 1
        Me.colItem.Width = 338
        Me.colItem.Initialize("Item")
        '
        'colItemNum
        '
        Me.colItemNum.BackColor = System.Drawing.SystemColors.Info
        Me.colItemNum.Title = "Revenue Item Num"
        Me.colItemNum.VisibleIndex = 0
        Me.colItemNum.Width = 145
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.FormatSpecifier = "c"
        Me.colUnitPrice.Title = "Unit Price"
        Me.colUnitPrice.VisibleIndex = 2
        Me.colUnitPrice.Width = 117
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 3
        Me.colQuantity.Width = 113
        Me.colQuantity.Initialize("Quantity")
        '
        'colBasePrice
        '
        Me.colBasePrice.Title = "BasePrice"
        Me.colBasePrice.Visible = False
        Me.colBasePrice.VisibleIndex = 22
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.Title = "FlatFee"
        Me.colFlatFee.Visible = False
        Me.colFlatFee.VisibleIndex = 23
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.Title = "Description"
        Me.colDescr.VisibleIndex = 4
        Me.colDescr.Width = 388
        Me.colDescr.Initialize("Descr")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 5
        Me.colAmount.Width = 136
        Me.colAmount.Initialize("Amount")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 6
        Me.colTaxable.Initialize("Taxable")
        '
        'colOptions
        '
        Me.colOptions.Title = "Options"
        Me.colOptions.VisibleIndex = 7
        Me.colOptions.Width = 422
        Me.colOptions.Initialize("Options")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.Visible = False
        Me.colDateCreated.VisibleIndex = 8
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.Visible = False
        Me.colDateChanged.VisibleIndex = 9
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.Visible = False
        Me.colChangedBy.VisibleIndex = 10
        Me.colChangedBy.Width = 139
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colSoldBy
        '
        Me.colSoldBy.Title = "Sold By"
        Me.colSoldBy.VisibleIndex = 11
        Me.colSoldBy.Width = 143
        Me.colSoldBy.Initialize("SoldBy")
        '
        'colApplyDate
        '
        Me.colApplyDate.FormatSpecifier = "d"
        Me.colApplyDate.Title = "Apply Date"
        Me.colApplyDate.VisibleIndex = 12
        Me.colApplyDate.Width = 114
        Me.colApplyDate.Initialize("ApplyDate")
        '
        'colServicePeriod_StartPeriod
        '
        Me.colServicePeriod_StartPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_StartPeriod.Title = "Service Period Start Period"
        Me.colServicePeriod_StartPeriod.VisibleIndex = 13
        Me.colServicePeriod_StartPeriod.Width = 176
        Me.colServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        '
        'colServicePeriod_EndPeriod
        '
        Me.colServicePeriod_EndPeriod.FormatSpecifier = "d"
        Me.colServicePeriod_EndPeriod.Title = "Service Period End Period"
        Me.colServicePeriod_EndPeriod.VisibleIndex = 14
        Me.colServicePeriod_EndPeriod.Width = 173
        Me.colServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        '
        'colCommissionPercent
        '
        Me.colCommissionPercent.FormatSpecifier = "c"
        Me.colCommissionPercent.Title = "Commission Percent"
        Me.colCommissionPercent.VisibleIndex = 15
        Me.colCommissionPercent.Width = 139
        Me.colCommissionPercent.Initialize("CommissionPercent")
        '
        'colCommissionAmount
        '
        Me.colCommissionAmount.FormatSpecifier = "c"
        Me.colCommissionAmount.Title = "Commission Amount"
        Me.colCommissionAmount.VisibleIndex = 16
        Me.colCommissionAmount.Width = 141
        Me.colCommissionAmount.Initialize("CommissionAmount")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.Visible = False
        Me.colEventSignUpID.VisibleIndex = 17
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colBillingID
        '
        Me.colBillingID.Title = "BillingID"
        Me.colBillingID.Visible = False
        Me.colBillingID.VisibleIndex = 18
        Me.colBillingID.Initialize("BillingID")
        '
        'colPledgeID
        '
        Me.colPledgeID.Title = "PledgeID"
        Me.colPledgeID.Visible = False
        Me.colPledgeID.VisibleIndex = 19
        Me.colPledgeID.Initialize("PledgeID")
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "New Line Item"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Delete Line Item"
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LineItemID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InvoiceNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Item)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ItemNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UnitPrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Quantity)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BasePrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FlatFee)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Descr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Amount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Taxable)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Options)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ChangedBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SoldBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ApplyDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ServicePeriod_StartPeriod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ServicePeriod_EndPeriod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommissionPercent)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CommissionAmount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventSignUpID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BillingID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PledgeID)
        Me.celldataRowTemplate2LineItemID.Initialize("LineItemID")
        Me.celldataRowTemplate2InvoiceNum.Initialize("InvoiceNum")
        Me.celldataRowTemplate2Item.Initialize("Item")
        Me.celldataRowTemplate2ItemNum.Initialize("ItemNum")
        Me.celldataRowTemplate2UnitPrice.Initialize("UnitPrice")
        Me.celldataRowTemplate2Quantity.Initialize("Quantity")
        Me.celldataRowTemplate2BasePrice.Initialize("BasePrice")
        Me.celldataRowTemplate2FlatFee.Initialize("FlatFee")
        Me.celldataRowTemplate2Descr.Initialize("Descr")
        Me.celldataRowTemplate2Amount.Initialize("Amount")
        Me.celldataRowTemplate2Taxable.Initialize("Taxable")
        Me.celldataRowTemplate2Options.Initialize("Options")
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate2ChangedBy.Initialize("ChangedBy")
        Me.celldataRowTemplate2SoldBy.Initialize("SoldBy")
        Me.celldataRowTemplate2ApplyDate.Initialize("ApplyDate")
        Me.celldataRowTemplate2ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        Me.celldataRowTemplate2ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        Me.celldataRowTemplate2CommissionPercent.Initialize("CommissionPercent")
        Me.celldataRowTemplate2CommissionAmount.Initialize("CommissionAmount")
        Me.celldataRowTemplate2EventSignUpID.Initialize("EventSignUpID")
        Me.celldataRowTemplate2BillingID.Initialize("BillingID")
        Me.celldataRowTemplate2PledgeID.Initialize("PledgeID")
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LineItemID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InvoiceNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Item)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ItemNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UnitPrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Quantity)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BasePrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FlatFee)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Amount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Taxable)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Options)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ChangedBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SoldBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ApplyDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ServicePeriod_StartPeriod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ServicePeriod_EndPeriod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommissionPercent)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CommissionAmount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventSignUpID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BillingID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PledgeID)
        Me.cellColumnManagerRow2LineItemID.Initialize("LineItemID")
        Me.cellColumnManagerRow2InvoiceNum.Initialize("InvoiceNum")
        Me.cellColumnManagerRow2Item.Initialize("Item")
        Me.cellColumnManagerRow2ItemNum.Initialize("ItemNum")
        Me.cellColumnManagerRow2UnitPrice.Initialize("UnitPrice")
        Me.cellColumnManagerRow2Quantity.Initialize("Quantity")
        Me.cellColumnManagerRow2BasePrice.Initialize("BasePrice")
        Me.cellColumnManagerRow2FlatFee.Initialize("FlatFee")
        Me.cellColumnManagerRow2Descr.Initialize("Descr")
        Me.cellColumnManagerRow2Amount.Initialize("Amount")
        Me.cellColumnManagerRow2Taxable.Initialize("Taxable")
        Me.cellColumnManagerRow2Options.Initialize("Options")
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow2ChangedBy.Initialize("ChangedBy")
        Me.cellColumnManagerRow2SoldBy.Initialize("SoldBy")
        Me.cellColumnManagerRow2ApplyDate.Initialize("ApplyDate")
        Me.cellColumnManagerRow2ServicePeriod_StartPeriod.Initialize("ServicePeriod_StartPeriod")
        Me.cellColumnManagerRow2ServicePeriod_EndPeriod.Initialize("ServicePeriod_EndPeriod")
        Me.cellColumnManagerRow2CommissionPercent.Initialize("CommissionPercent")
        Me.cellColumnManagerRow2CommissionAmount.Initialize("CommissionAmount")
        Me.cellColumnManagerRow2EventSignUpID.Initialize("EventSignUpID")
        Me.cellColumnManagerRow2BillingID.Initialize("BillingID")
        Me.cellColumnManagerRow2PledgeID.Initialize("PledgeID")
        '
        'dgProfiles
        '
        Me.dgProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgProfiles.Columns.Add(Me.colProfileID)
        Me.dgProfiles.Columns.Add(Me.colASF)
        Me.dgProfiles.ContextMenu = Me.ContextMenu2
        Me.dgProfiles.DataMember = "Profile"
        Me.dgProfiles.DataRowTemplate = Me.dataRowTemplate1
        Me.dgProfiles.DataSource = Me.DsOneTimeInvoice1
        Me.dgProfiles.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgProfiles.Location = New System.Drawing.Point(8, 38)
        Me.dgProfiles.Name = "dgProfiles"
        Me.dgProfiles.Size = New System.Drawing.Size(736, 74)
        Me.dgProfiles.TabIndex = 145
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "Profile ID"
        Me.colProfileID.VisibleIndex = 1
        Me.colProfileID.Width = 160
        Me.colProfileID.Initialize("ProfileID")
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 521
        Me.colASF.Initialize("ASF")
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem3})
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Add Profiles"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Remove Profile(s)"
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'DsRevenueItemPickList1
        '
        Me.DsRevenueItemPickList1.DataSetName = "dsRevenueItemPickList"
        Me.DsRevenueItemPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsRevenueItemPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlSelectCommand5
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("ItemName", "ItemName")})})
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        '
        'DsUserPickList1
        '
        Me.DsUserPickList1.DataSetName = "dsUserPickList"
        Me.DsUserPickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserPickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT UserNum, UserName FROM Users"
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'daUsers
        '
        Me.daUsers.SelectCommand = Me.SqlSelectCommand3
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("UserNum", "UserNum"), New System.Data.Common.DataColumnMapping("UserName", "UserName")})})
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.dgProfiles)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(752, 120)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Profiles To Create The Invoices For:"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(272, 16)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "(Right Click To Add Or Remove Profiles)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtBatchNumber)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dteInvoiceDate)
        Me.GroupBox2.Controls.Add(Me.dgLineItems)
        Me.GroupBox2.Controls.Add(Me.txtRefNo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtMemo)
        Me.GroupBox2.Controls.Add(Me.txtCustComments)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtPO)
        Me.GroupBox2.Controls.Add(Me.ddTerms)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.ddShipVia)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dteDateDue)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(752, 296)
        Me.GroupBox2.TabIndex = 147
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Invoice Information:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(312, 16)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "Invoice Header"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(312, 16)
        Me.Label3.TabIndex = 145
        Me.Label3.Text = "Invoice Line Items"
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDone.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.Location = New System.Drawing.Point(184, 496)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(104, 23)
        Me.cmdDone.TabIndex = 127
        Me.cmdDone.Text = "Close"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(352, 40)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(400, 22)
        Me.txtEmail.TabIndex = 148
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(336, 14)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "Email Address To Notify When Invoices Are Created:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmInvoicesInsert
        '
        Me.ClientSize = New System.Drawing.Size(768, 522)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstProfileIDs)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdSave)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmInvoicesInsert"
        Me.Text = "One Time Invoice"
        CType(Me.DsOneTimeInvoice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsRevenueItemPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsUserPickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
