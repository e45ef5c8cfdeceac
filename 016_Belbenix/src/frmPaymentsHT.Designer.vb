<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentsHT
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents daPaymentsHT As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents DsEventsPaymentTypePickList1 As Belbenix.dsEventsPaymentTypePickList
    Friend WithEvents daPaymentTypePickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dgPayments As Xceed.Grid.GridControl
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceNumber As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_CreditCardNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_ValidThrough As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_NameOncard As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingState As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_BillingZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_PIN As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_PhoneNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCC_TypeOfCard As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmountDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNumber As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceLineItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_CreditCardNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_ValidThrough As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_NameOncard As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingCity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingState As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZip As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZipExt As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PIN As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PhoneNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_TypeOfCard As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AmountDue As Xceed.Grid.DataCell
    Friend WithEvents DsPaymentsHT1 As Belbenix.dsPaymentsHT
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InvoiceNumber As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InvoiceLineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PaymentDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_CreditCardNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_ValidThrough As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_NameOncard As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_BillingZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_PIN As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_PhoneNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CC_TypeOfCard As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AmountDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents colRevenueItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentsHT))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.daPaymentsHT = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.DsEventsPaymentTypePickList1 = New Belbenix.dsEventsPaymentTypePickList()
        Me.daPaymentTypePickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgPayments = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNumber = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CreditCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_ValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOncard = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingCity = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingState = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZip = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PIN = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TypeOfCard = New Xceed.Grid.DataBoundColumn()
        Me.colAmountDue = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceLineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_CreditCardNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_ValidThrough = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_NameOncard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PIN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PhoneNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_TypeOfCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AmountDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell()
        Me.DsPaymentsHT1 = New Belbenix.dsPaymentsHT()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_CreditCardNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_ValidThrough = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_NameOncard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PIN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PhoneNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_TypeOfCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AmountDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblProcessing = New System.Windows.Forms.Label()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        CType(Me.DsEventsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPaymentsHT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Process Selected Payments"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Delete Selected Payments"
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteStartDate.Location = New System.Drawing.Point(8, 64)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dteEndDate.Location = New System.Drawing.Point(152, 64)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(120, 22)
        Me.dteEndDate.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "FIND PAYMENTS BETWEEN:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Start Date"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(152, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "End Date"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(272, 64)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(72, 23)
        Me.cmdPreview.TabIndex = 6
        Me.cmdPreview.Text = "Refresh"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "ONLINE PAYMENTS HOLDING TANK"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(736, 192)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 30
        '
        'daPaymentsHT
        '
        Me.daPaymentsHT.SelectCommand = Me.SqlSelectCommand1
        Me.daPaymentsHT.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentsHT", New System.Data.Common.DataColumnMapping() {
            New System.Data.Common.DataColumnMapping("ASF", "ASF"),
            New System.Data.Common.DataColumnMapping("ID", "ID"),
            New System.Data.Common.DataColumnMapping("InvoiceNumber", "InvoiceNumber"),
            New System.Data.Common.DataColumnMapping("InvoiceLineItemID", "InvoiceLineItemID"),
            New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"),
            New System.Data.Common.DataColumnMapping("PaymentDate", "PaymentDate"),
            New System.Data.Common.DataColumnMapping("Amount", "Amount"),
            New System.Data.Common.DataColumnMapping("Notes", "Notes"),
            New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"),
            New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"),
            New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"),
            New System.Data.Common.DataColumnMapping("CC_CreditCardNum", "CC_CreditCardNum"),
            New System.Data.Common.DataColumnMapping("CC_ValidThrough", "CC_ValidThrough"),
            New System.Data.Common.DataColumnMapping("CC_NameOncard", "CC_NameOncard"),
            New System.Data.Common.DataColumnMapping("CC_BillingAddress1", "CC_BillingAddress1"),
            New System.Data.Common.DataColumnMapping("CC_BillingAddress2", "CC_BillingAddress2"),
            New System.Data.Common.DataColumnMapping("CC_BillingCity", "CC_BillingCity"),
            New System.Data.Common.DataColumnMapping("CC_BillingState", "CC_BillingState"),
            New System.Data.Common.DataColumnMapping("CC_BillingZip", "CC_BillingZip"),
            New System.Data.Common.DataColumnMapping("CC_BillingZipExt", "CC_BillingZipExt"),
            New System.Data.Common.DataColumnMapping("CC_PIN", "CC_PIN"),
            New System.Data.Common.DataColumnMapping("CC_PhoneNum", "CC_PhoneNum"),
            New System.Data.Common.DataColumnMapping("CC_TypeOfCard", "CC_TypeOfCard")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(424, 16)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Payment Type To Use For Credit Card Payments From The Web"
        '
        'ddPaymentType
        '
        Me.ddPaymentType.DataSource = Me.DsEventsPaymentTypePickList1
        Me.ddPaymentType.DisplayMember = "PaymentTypes.PaymentType"
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddPaymentType.FormattingEnabled = True
        Me.ddPaymentType.Location = New System.Drawing.Point(16, 40)
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(472, 22)
        Me.ddPaymentType.TabIndex = 31
        Me.ddPaymentType.ValueMember = "PaymentTypes.PaymentTypeID"
        '
        'DsEventsPaymentTypePickList1
        '
        Me.DsEventsPaymentTypePickList1.DataSetName = "dsEventsPaymentTypePickList"
        Me.DsEventsPaymentTypePickList1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEventsPaymentTypePickList1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daPaymentTypePickList
        '
        Me.daPaymentTypePickList.SelectCommand = Me.SqlSelectCommand10
        Me.daPaymentTypePickList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType")})})
        '
        'SqlSelectCommand10
        '
        Me.SqlSelectCommand10.CommandText = "SELECT PaymentTypeID, PaymentType FROM PaymentTypes"
        Me.SqlSelectCommand10.Connection = Me.SqlConnection1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.ddPaymentType)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(512, 72)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Payment Type To Use When Accepting Payments"
        '
        'dgPayments
        '
        Me.dgPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPayments.Columns.Add(Me.colASF)
        Me.dgPayments.Columns.Add(Me.colID)
        Me.dgPayments.Columns.Add(Me.colInvoiceNumber)
        Me.dgPayments.Columns.Add(Me.colInvoiceLineItemID)
        Me.dgPayments.Columns.Add(Me.colProfileID)
        Me.dgPayments.Columns.Add(Me.colPaymentDate)
        Me.dgPayments.Columns.Add(Me.colAmount)
        Me.dgPayments.Columns.Add(Me.colNotes)
        Me.dgPayments.Columns.Add(Me.colDateCreated)
        Me.dgPayments.Columns.Add(Me.colDateChanged)
        Me.dgPayments.Columns.Add(Me.colChangedBy)
        Me.dgPayments.Columns.Add(Me.colCC_CreditCardNum)
        Me.dgPayments.Columns.Add(Me.colCC_ValidThrough)
        Me.dgPayments.Columns.Add(Me.colCC_NameOncard)
        Me.dgPayments.Columns.Add(Me.colCC_BillingAddress1)
        Me.dgPayments.Columns.Add(Me.colCC_BillingAddress2)
        Me.dgPayments.Columns.Add(Me.colCC_BillingCity)
        Me.dgPayments.Columns.Add(Me.colCC_BillingState)
        Me.dgPayments.Columns.Add(Me.colCC_BillingZip)
        Me.dgPayments.Columns.Add(Me.colCC_BillingZipExt)
        Me.dgPayments.Columns.Add(Me.colCC_PIN)
        Me.dgPayments.Columns.Add(Me.colCC_PhoneNum)
        Me.dgPayments.Columns.Add(Me.colCC_TypeOfCard)
        Me.dgPayments.Columns.Add(Me.colAmountDue)
        Me.dgPayments.Columns.Add(Me.colRevenueItem)
        Me.dgPayments.ContextMenu = Me.ContextMenu1
        Me.dgPayments.DataMember = "PaymentsHT"
        Me.dgPayments.DataRowTemplate = Me.dataRowTemplate1
        Me.dgPayments.DataSource = Me.DsPaymentsHT1
        Me.dgPayments.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgPayments.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgPayments.Location = New System.Drawing.Point(8, 219)
        Me.dgPayments.Name = "dgPayments"
        Me.dgPayments.Size = New System.Drawing.Size(752, 319)
        Me.dgPayments.TabIndex = 0
        '
        'colASF
        '
        Me.colASF.SortDirection = Xceed.Grid.SortDirection.None
        Me.colASF.Title = "Profile Name"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Width = 198
        Me.colASF.Initialize("ASF")
        '
        'colID
        '
        Me.colID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 12
        Me.colID.Initialize("ID")
        '
        'colInvoiceNumber
        '
        Me.colInvoiceNumber.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceNumber.Title = "Invoice Num"
        Me.colInvoiceNumber.VisibleIndex = 5
        Me.colInvoiceNumber.Width = 127
        Me.colInvoiceNumber.Initialize("InvoiceNumber")
        '
        'colInvoiceLineItemID
        '
        Me.colInvoiceLineItemID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colInvoiceLineItemID.Title = "Invoice Line Item ID"
        Me.colInvoiceLineItemID.VisibleIndex = 6
        Me.colInvoiceLineItemID.Width = 160
        Me.colInvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'colProfileID
        '
        Me.colProfileID.SortDirection = Xceed.Grid.SortDirection.None
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 7
        Me.colProfileID.Initialize("ProfileID")
        '
        'colPaymentDate
        '
        Me.colPaymentDate.FormatSpecifier = "d"
        Me.colPaymentDate.SortDirection = Xceed.Grid.SortDirection.None
        Me.colPaymentDate.Title = "Payment Date"
        Me.colPaymentDate.VisibleIndex = 2
        Me.colPaymentDate.Width = 131
        Me.colPaymentDate.Initialize("PaymentDate")
        '
        'colAmount
        '
        Me.colAmount.FormatSpecifier = "c"
        Me.colAmount.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmount.Title = "Payment Amount"
        Me.colAmount.VisibleIndex = 3
        Me.colAmount.Width = 125
        Me.colAmount.Initialize("Amount")
        '
        'colNotes
        '
        Me.colNotes.SortDirection = Xceed.Grid.SortDirection.None
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 8
        Me.colNotes.Width = 324
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.FormatSpecifier = "d"
        Me.colDateCreated.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateCreated.Title = "Date Created"
        Me.colDateCreated.VisibleIndex = 9
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.FormatSpecifier = "d"
        Me.colDateChanged.SortDirection = Xceed.Grid.SortDirection.None
        Me.colDateChanged.Title = "Date Changed"
        Me.colDateChanged.VisibleIndex = 10
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.SortDirection = Xceed.Grid.SortDirection.None
        Me.colChangedBy.Title = "Changed By"
        Me.colChangedBy.VisibleIndex = 11
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colCC_CreditCardNum
        '
        Me.colCC_CreditCardNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_CreditCardNum.Title = "CC_CreditCardNum"
        Me.colCC_CreditCardNum.VisibleIndex = 13
        Me.colCC_CreditCardNum.Width = 218
        Me.colCC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'colCC_ValidThrough
        '
        Me.colCC_ValidThrough.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_ValidThrough.Title = "CC_ValidThrough"
        Me.colCC_ValidThrough.VisibleIndex = 14
        Me.colCC_ValidThrough.Width = 183
        Me.colCC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'colCC_NameOncard
        '
        Me.colCC_NameOncard.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_NameOncard.Title = "CC_NameOncard"
        Me.colCC_NameOncard.VisibleIndex = 15
        Me.colCC_NameOncard.Width = 161
        Me.colCC_NameOncard.Initialize("CC_NameOncard")
        '
        'colCC_BillingAddress1
        '
        Me.colCC_BillingAddress1.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingAddress1.Title = "CC_BillingAddress1"
        Me.colCC_BillingAddress1.VisibleIndex = 16
        Me.colCC_BillingAddress1.Width = 190
        Me.colCC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'colCC_BillingAddress2
        '
        Me.colCC_BillingAddress2.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingAddress2.Title = "CC_BillingAddress2"
        Me.colCC_BillingAddress2.VisibleIndex = 17
        Me.colCC_BillingAddress2.Width = 170
        Me.colCC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'colCC_BillingCity
        '
        Me.colCC_BillingCity.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingCity.Title = "CC_BillingCity"
        Me.colCC_BillingCity.VisibleIndex = 18
        Me.colCC_BillingCity.Width = 130
        Me.colCC_BillingCity.Initialize("CC_BillingCity")
        '
        'colCC_BillingState
        '
        Me.colCC_BillingState.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingState.Title = "CC_BillingState"
        Me.colCC_BillingState.VisibleIndex = 19
        Me.colCC_BillingState.Width = 123
        Me.colCC_BillingState.Initialize("CC_BillingState")
        '
        'colCC_BillingZip
        '
        Me.colCC_BillingZip.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingZip.Title = "CC_BillingZip"
        Me.colCC_BillingZip.VisibleIndex = 20
        Me.colCC_BillingZip.Width = 132
        Me.colCC_BillingZip.Initialize("CC_BillingZip")
        '
        'colCC_BillingZipExt
        '
        Me.colCC_BillingZipExt.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_BillingZipExt.Title = "CC_BillingZipExt"
        Me.colCC_BillingZipExt.VisibleIndex = 21
        Me.colCC_BillingZipExt.Width = 117
        Me.colCC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'colCC_PIN
        '
        Me.colCC_PIN.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_PIN.Title = "CC_PIN"
        Me.colCC_PIN.VisibleIndex = 22
        Me.colCC_PIN.Width = 112
        Me.colCC_PIN.Initialize("CC_PIN")
        '
        'colCC_PhoneNum
        '
        Me.colCC_PhoneNum.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_PhoneNum.Title = "CC_PhoneNum"
        Me.colCC_PhoneNum.VisibleIndex = 23
        Me.colCC_PhoneNum.Width = 131
        Me.colCC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'colCC_TypeOfCard
        '
        Me.colCC_TypeOfCard.SortDirection = Xceed.Grid.SortDirection.None
        Me.colCC_TypeOfCard.Title = "CC_TypeOfCard"
        Me.colCC_TypeOfCard.VisibleIndex = 24
        Me.colCC_TypeOfCard.Width = 165
        Me.colCC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'colAmountDue
        '
        Me.colAmountDue.FormatSpecifier = "c"
        Me.colAmountDue.SortDirection = Xceed.Grid.SortDirection.None
        Me.colAmountDue.Title = "Amount Due"
        Me.colAmountDue.VisibleIndex = 4
        Me.colAmountDue.Width = 107
        Me.colAmountDue.Initialize("AmountDue")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "Revenue Item"
        Me.colRevenueItem.VisibleIndex = 1
        Me.colRevenueItem.Width = 185
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNumber)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceLineItemID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_CreditCardNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_ValidThrough)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_NameOncard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingAddress2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingCity)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingState)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_BillingZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PIN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PhoneNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_TypeOfCard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AmountDue)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItem)
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        Me.celldataRowTemplate1ID.Initialize("ID")
        Me.celldataRowTemplate1InvoiceNumber.Initialize("InvoiceNumber")
        Me.celldataRowTemplate1InvoiceLineItemID.Initialize("InvoiceLineItemID")
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        Me.celldataRowTemplate1PaymentDate.Initialize("PaymentDate")
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        Me.celldataRowTemplate1Notes.Initialize("Notes")
        Me.celldataRowTemplate1DateCreated.Initialize("DateCreated")
        Me.celldataRowTemplate1DateChanged.Initialize("DateChanged")
        Me.celldataRowTemplate1ChangedBy.Initialize("ChangedBy")
        Me.celldataRowTemplate1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        Me.celldataRowTemplate1CC_ValidThrough.Initialize("CC_ValidThrough")
        Me.celldataRowTemplate1CC_NameOncard.Initialize("CC_NameOncard")
        Me.celldataRowTemplate1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        Me.celldataRowTemplate1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        Me.celldataRowTemplate1CC_BillingCity.Initialize("CC_BillingCity")
        Me.celldataRowTemplate1CC_BillingState.Initialize("CC_BillingState")
        Me.celldataRowTemplate1CC_BillingZip.Initialize("CC_BillingZip")
        Me.celldataRowTemplate1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        Me.celldataRowTemplate1CC_PIN.Initialize("CC_PIN")
        Me.celldataRowTemplate1CC_PhoneNum.Initialize("CC_PhoneNum")
        Me.celldataRowTemplate1CC_TypeOfCard.Initialize("CC_TypeOfCard")
        Me.celldataRowTemplate1AmountDue.Initialize("AmountDue")
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
        '
        'DsPaymentsHT1
        '
        Me.DsPaymentsHT1.DataSetName = "dsPaymentsHT"
        Me.DsPaymentsHT1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPaymentsHT1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNumber)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceLineItemID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_CreditCardNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_ValidThrough)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_NameOncard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingAddress2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingCity)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingState)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_BillingZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PIN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PhoneNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_TypeOfCard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AmountDue)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        Me.cellColumnManagerRow1ID.Initialize("ID")
        Me.cellColumnManagerRow1InvoiceNumber.Initialize("InvoiceNumber")
        Me.cellColumnManagerRow1InvoiceLineItemID.Initialize("InvoiceLineItemID")
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        Me.cellColumnManagerRow1PaymentDate.Initialize("PaymentDate")
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
        Me.cellColumnManagerRow1DateCreated.Initialize("DateCreated")
        Me.cellColumnManagerRow1DateChanged.Initialize("DateChanged")
        Me.cellColumnManagerRow1ChangedBy.Initialize("ChangedBy")
        Me.cellColumnManagerRow1CC_CreditCardNum.Initialize("CC_CreditCardNum")
        Me.cellColumnManagerRow1CC_ValidThrough.Initialize("CC_ValidThrough")
        Me.cellColumnManagerRow1CC_NameOncard.Initialize("CC_NameOncard")
        Me.cellColumnManagerRow1CC_BillingAddress1.Initialize("CC_BillingAddress1")
        Me.cellColumnManagerRow1CC_BillingAddress2.Initialize("CC_BillingAddress2")
        Me.cellColumnManagerRow1CC_BillingCity.Initialize("CC_BillingCity")
        Me.cellColumnManagerRow1CC_BillingState.Initialize("CC_BillingState")
        Me.cellColumnManagerRow1CC_BillingZip.Initialize("CC_BillingZip")
        Me.cellColumnManagerRow1CC_BillingZipExt.Initialize("CC_BillingZipExt")
        Me.cellColumnManagerRow1CC_PIN.Initialize("CC_PIN")
        Me.cellColumnManagerRow1CC_PhoneNum.Initialize("CC_PhoneNum")
        Me.cellColumnManagerRow1CC_TypeOfCard.Initialize("CC_TypeOfCard")
        Me.cellColumnManagerRow1AmountDue.Initialize("AmountDue")
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Info
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(8, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "    "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(36, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(704, 12)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Items highlighted in your system's info color have optional contributions tied to them.  You will be prompted to apply them."
        '
        'lblProcessing
        '
        Me.lblProcessing.AutoSize = True
        Me.lblProcessing.Location = New System.Drawing.Point(8, 175)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.Size = New System.Drawing.Size(23, 14)
        Me.lblProcessing.TabIndex = 36
        Me.lblProcessing.Text = "    "
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'frmPaymentsHT
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.dgPayments)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPaymentsHT"
        Me.Text = "Online Payments Holding Tank"
        CType(Me.DsEventsPaymentTypePickList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPaymentsHT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
