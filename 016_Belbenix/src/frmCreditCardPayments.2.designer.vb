Partial Public Class frmCreditCardPayments
    Inherits WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreditCardPayments))
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.daCCPayment = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExcelExport = New System.Windows.Forms.Button()
        Me.lnkTPN = New System.Windows.Forms.LinkLabel()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddCCGateway = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgCCPayments = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colCardType = New Xceed.Grid.DataBoundColumn()
        Me.colCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colNameOnCard = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colPIN = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.colValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colTransactionResult = New Xceed.Grid.DataBoundColumn()
        Me.colProcessed = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueDesc = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.colCCGatewayID = New Xceed.Grid.DataBoundColumn()
        Me.colMethod = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TransactionID = New Xceed.Grid.DataBoundColumn()
        Me.colRefunded = New Xceed.Grid.DataBoundColumn()
        Me.colVoided = New Xceed.Grid.DataBoundColumn()
        Me.colBelbenixTransactionResponse = New Xceed.Grid.DataBoundColumn()
        Me.colARB = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CardType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CardNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1NameOnCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Country = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PIN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PhoneNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ValidThrough = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1TransactionResult = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Processed = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueDesc = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1RevenueItem = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CCGatewayID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Method = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_TransactionID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Refunded = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Voided = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1BelbenixTransactionResponse = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ARB = New Xceed.Grid.DataCell()
        Me.DsCCPayments21 = New Belbenix.dsCCPayments2()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CardType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CardNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1NameOnCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Country = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PIN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PhoneNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ValidThrough = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1TransactionResult = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Processed = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueDesc = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CCGatewayID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Method = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_TransactionID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Refunded = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Voided = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1BelbenixTransactionResponse = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ARB = New Xceed.Grid.ColumnManagerCell()
        CType(Me.dgCCPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCPayments21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem7, Me.MenuItem5, Me.MenuItem9, Me.MenuItem12, Me.MenuItem13, Me.MenuItem6})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem11, Me.MenuItem8, Me.MenuItem10, Me.MenuItem4})
        Me.MenuItem5.Text = "Legacy Processing"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Process Selected Payments (Charge Card)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Delete Selected Payments"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "Save All Changes"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 4
        Me.MenuItem10.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 5
        Me.MenuItem4.Text = "Decrypt Credit Card Numbers For Display"
        Me.MenuItem4.Visible = False
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 4
        Me.MenuItem12.Text = "Refund Credit Card"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 5
        Me.MenuItem13.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "View Selected Invoices"
        '
        'daCCPayment
        '
        Me.daCCPayment.SelectCommand = Me.SqlSelectCommand1
        Me.daCCPayment.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CC_Payment", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("CC_PaymentID", "CC_PaymentID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("PaymentHeaderID", "PaymentHeaderID"), New System.Data.Common.DataColumnMapping("PaymentDate", "PaymentDate"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("CardType", "CardType"), New System.Data.Common.DataColumnMapping("CardNum", "CardNum"), New System.Data.Common.DataColumnMapping("NameOnCard", "NameOnCard"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("PIN", "PIN"), New System.Data.Common.DataColumnMapping("PhoneNum", "PhoneNum"), New System.Data.Common.DataColumnMapping("ValidThrough", "ValidThrough"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("TransactionResult", "TransactionResult"), New System.Data.Common.DataColumnMapping("Processed", "Processed"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("RevenueItem", "RevenueItem")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'dteStartDate
        '
        Me.dteStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dteStartDate.Location = New System.Drawing.Point(8, 64)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(120, 22)
        Me.dteStartDate.TabIndex = 1
        '
        'dteEndDate
        '
        Me.dteEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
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
        Me.cmdPreview.Location = New System.Drawing.Point(658, 63)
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
        Me.Label4.Text = "CREDIT CARD PAYMENTS"
        '
        'cmdExcelExport
        '
        Me.cmdExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcelExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExcelExport.Image = CType(resources.GetObject("cmdExcelExport.Image"), System.Drawing.Image)
        Me.cmdExcelExport.Location = New System.Drawing.Point(736, 64)
        Me.cmdExcelExport.Name = "cmdExcelExport"
        Me.cmdExcelExport.Size = New System.Drawing.Size(24, 23)
        Me.cmdExcelExport.TabIndex = 30
        '
        'lnkTPN
        '
        Me.lnkTPN.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkTPN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkTPN.DisabledLinkColor = System.Drawing.Color.Blue
        Me.lnkTPN.Location = New System.Drawing.Point(627, 9)
        Me.lnkTPN.Name = "lnkTPN"
        Me.lnkTPN.Size = New System.Drawing.Size(133, 16)
        Me.lnkTPN.TabIndex = 31
        Me.lnkTPN.TabStop = True
        Me.lnkTPN.Text = "TPN Vendor Utilities"
        Me.lnkTPN.Visible = False
        Me.lnkTPN.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'ddCCGateway
        '
        Me.ddCCGateway.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddCCGateway.FormattingEnabled = True
        Me.ddCCGateway.Location = New System.Drawing.Point(278, 64)
        Me.ddCCGateway.Name = "ddCCGateway"
        Me.ddCCGateway.Size = New System.Drawing.Size(374, 22)
        Me.ddCCGateway.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(278, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 16)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Credit Card Gateway:"
        '
        'dgCCPayments
        '
        Me.dgCCPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCCPayments.Columns.Add(Me.colASF)
        Me.dgCCPayments.Columns.Add(Me.colCC_PaymentID)
        Me.dgCCPayments.Columns.Add(Me.colProfileID)
        Me.dgCCPayments.Columns.Add(Me.colPaymentHeaderID)
        Me.dgCCPayments.Columns.Add(Me.colPaymentDate)
        Me.dgCCPayments.Columns.Add(Me.colAmount)
        Me.dgCCPayments.Columns.Add(Me.colCardType)
        Me.dgCCPayments.Columns.Add(Me.colCardNum)
        Me.dgCCPayments.Columns.Add(Me.colNameOnCard)
        Me.dgCCPayments.Columns.Add(Me.colAddress1)
        Me.dgCCPayments.Columns.Add(Me.colAddress2)
        Me.dgCCPayments.Columns.Add(Me.colCity)
        Me.dgCCPayments.Columns.Add(Me.colState)
        Me.dgCCPayments.Columns.Add(Me.colZip)
        Me.dgCCPayments.Columns.Add(Me.colZipExt)
        Me.dgCCPayments.Columns.Add(Me.colCountry)
        Me.dgCCPayments.Columns.Add(Me.colPIN)
        Me.dgCCPayments.Columns.Add(Me.colPhoneNum)
        Me.dgCCPayments.Columns.Add(Me.colValidThrough)
        Me.dgCCPayments.Columns.Add(Me.colNotes)
        Me.dgCCPayments.Columns.Add(Me.colDateCreated)
        Me.dgCCPayments.Columns.Add(Me.colDateChanged)
        Me.dgCCPayments.Columns.Add(Me.colChangedBy)
        Me.dgCCPayments.Columns.Add(Me.colTransactionResult)
        Me.dgCCPayments.Columns.Add(Me.colProcessed)
        Me.dgCCPayments.Columns.Add(Me.colInvoiceNum)
        Me.dgCCPayments.Columns.Add(Me.colRevenueDesc)
        Me.dgCCPayments.Columns.Add(Me.colRevenueItem)
        Me.dgCCPayments.Columns.Add(Me.colCCGatewayID)
        Me.dgCCPayments.Columns.Add(Me.colMethod)
        Me.dgCCPayments.Columns.Add(Me.colCC_TransactionID)
        Me.dgCCPayments.Columns.Add(Me.colRefunded)
        Me.dgCCPayments.Columns.Add(Me.colVoided)
        Me.dgCCPayments.Columns.Add(Me.colBelbenixTransactionResponse)
        Me.dgCCPayments.Columns.Add(Me.colARB)
        Me.dgCCPayments.ContextMenu = Me.ContextMenu1
        Me.dgCCPayments.DataMember = "CC_Payment"
        Me.dgCCPayments.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCCPayments.DataSource = Me.DsCCPayments21
        Me.dgCCPayments.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCCPayments.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCCPayments.Location = New System.Drawing.Point(8, 88)
        Me.dgCCPayments.Name = "dgCCPayments"
        Me.dgCCPayments.ReadOnly = True
        Me.dgCCPayments.Size = New System.Drawing.Size(752, 456)
        Me.dgCCPayments.TabIndex = 0
        '
        'colASF
        '
        Me.colASF.Title = "ASF"
        Me.colASF.VisibleIndex = 3
        Me.colASF.Initialize("ASF")
        '
        'colCC_PaymentID
        '
        Me.colCC_PaymentID.Title = "CC_PaymentID"
        Me.colCC_PaymentID.VisibleIndex = 4
        Me.colCC_PaymentID.Initialize("CC_PaymentID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 5
        Me.colProfileID.Initialize("ProfileID")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.Title = "PaymentHeaderID"
        Me.colPaymentHeaderID.VisibleIndex = 6
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colPaymentDate
        '
        Me.colPaymentDate.Title = "PaymentDate"
        Me.colPaymentDate.VisibleIndex = 7
        Me.colPaymentDate.Initialize("PaymentDate")
        '
        'colAmount
        '
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 8
        Me.colAmount.Initialize("Amount")
        '
        'colCardType
        '
        Me.colCardType.Title = "CardType"
        Me.colCardType.VisibleIndex = 9
        Me.colCardType.Initialize("CardType")
        '
        'colCardNum
        '
        Me.colCardNum.Title = "CardNum"
        Me.colCardNum.VisibleIndex = 10
        Me.colCardNum.Initialize("CardNum")
        '
        'colNameOnCard
        '
        Me.colNameOnCard.Title = "NameOnCard"
        Me.colNameOnCard.VisibleIndex = 11
        Me.colNameOnCard.Initialize("NameOnCard")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 12
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 13
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 14
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State"
        Me.colState.VisibleIndex = 15
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip"
        Me.colZip.VisibleIndex = 16
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 17
        Me.colZipExt.Initialize("ZipExt")
        '
        'colCountry
        '
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 18
        Me.colCountry.Initialize("Country")
        '
        'colPIN
        '
        Me.colPIN.Title = "PIN"
        Me.colPIN.VisibleIndex = 19
        Me.colPIN.Initialize("PIN")
        '
        'colPhoneNum
        '
        Me.colPhoneNum.Title = "PhoneNum"
        Me.colPhoneNum.VisibleIndex = 20
        Me.colPhoneNum.Initialize("PhoneNum")
        '
        'colValidThrough
        '
        Me.colValidThrough.Title = "ValidThrough"
        Me.colValidThrough.VisibleIndex = 21
        Me.colValidThrough.Initialize("ValidThrough")
        '
        'colNotes
        '
        Me.colNotes.Title = "Notes"
        Me.colNotes.VisibleIndex = 22
        Me.colNotes.Initialize("Notes")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 23
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 24
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colChangedBy
        '
        Me.colChangedBy.Title = "ChangedBy"
        Me.colChangedBy.VisibleIndex = 25
        Me.colChangedBy.Initialize("ChangedBy")
        '
        'colTransactionResult
        '
        Me.colTransactionResult.Title = "TransactionResult"
        Me.colTransactionResult.VisibleIndex = 26
        Me.colTransactionResult.Initialize("TransactionResult")
        '
        'colProcessed
        '
        Me.colProcessed.Title = "Processed"
        Me.colProcessed.VisibleIndex = 0
        Me.colProcessed.Initialize("Processed")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.VisibleIndex = 27
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'colRevenueDesc
        '
        Me.colRevenueDesc.Title = "RevenueDesc"
        Me.colRevenueDesc.VisibleIndex = 28
        Me.colRevenueDesc.Initialize("RevenueDesc")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "RevenueItem"
        Me.colRevenueItem.VisibleIndex = 29
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'colCCGatewayID
        '
        Me.colCCGatewayID.Title = "CCGatewayID"
        Me.colCCGatewayID.VisibleIndex = 30
        Me.colCCGatewayID.Initialize("CCGatewayID")
        '
        'colMethod
        '
        Me.colMethod.Title = "Method"
        Me.colMethod.VisibleIndex = 31
        Me.colMethod.Initialize("Method")
        '
        'colCC_TransactionID
        '
        Me.colCC_TransactionID.Title = "CC_TransactionID"
        Me.colCC_TransactionID.VisibleIndex = 32
        Me.colCC_TransactionID.Initialize("CC_TransactionID")
        '
        'colRefunded
        '
        Me.colRefunded.Title = "Refunded"
        Me.colRefunded.VisibleIndex = 1
        Me.colRefunded.Initialize("Refunded")
        '
        'colVoided
        '
        Me.colVoided.Title = "Voided"
        Me.colVoided.VisibleIndex = 2
        Me.colVoided.Initialize("Voided")
        '
        'colBelbenixTransactionResponse
        '
        Me.colBelbenixTransactionResponse.Title = "BelbenixTransactionResponse"
        Me.colBelbenixTransactionResponse.VisibleIndex = 33
        Me.colBelbenixTransactionResponse.Initialize("BelbenixTransactionResponse")
        '
        'colARB
        '
        Me.colARB.Title = "ARB"
        Me.colARB.VisibleIndex = 34
        Me.colARB.Initialize("ARB")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ASF)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_PaymentID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentHeaderID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CardType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CardNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1NameOnCard)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address1)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Address2)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1City)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1State)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Zip)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ZipExt)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Country)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PIN)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PhoneNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ValidThrough)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Notes)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateCreated)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1DateChanged)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ChangedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TransactionResult)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Processed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1InvoiceNum)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueDesc)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RevenueItem)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CCGatewayID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Method)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CC_TransactionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Refunded)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Voided)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1BelbenixTransactionResponse)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ARB)
        '
        'celldataRowTemplate1ASF
        '
        Me.celldataRowTemplate1ASF.Initialize("ASF")
        '
        'celldataRowTemplate1CC_PaymentID
        '
        Me.celldataRowTemplate1CC_PaymentID.Initialize("CC_PaymentID")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate1PaymentHeaderID
        '
        Me.celldataRowTemplate1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'celldataRowTemplate1PaymentDate
        '
        Me.celldataRowTemplate1PaymentDate.Initialize("PaymentDate")
        '
        'celldataRowTemplate1Amount
        '
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1CardType
        '
        Me.celldataRowTemplate1CardType.ReadOnly = False
        Me.celldataRowTemplate1CardType.Initialize("CardType")
        '
        'celldataRowTemplate1CardNum
        '
        Me.celldataRowTemplate1CardNum.ReadOnly = False
        Me.celldataRowTemplate1CardNum.Initialize("CardNum")
        '
        'celldataRowTemplate1NameOnCard
        '
        Me.celldataRowTemplate1NameOnCard.ReadOnly = False
        Me.celldataRowTemplate1NameOnCard.Initialize("NameOnCard")
        '
        'celldataRowTemplate1Address1
        '
        Me.celldataRowTemplate1Address1.ReadOnly = False
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        '
        'celldataRowTemplate1Address2
        '
        Me.celldataRowTemplate1Address2.ReadOnly = False
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        '
        'celldataRowTemplate1City
        '
        Me.celldataRowTemplate1City.ReadOnly = False
        Me.celldataRowTemplate1City.Initialize("City")
        '
        'celldataRowTemplate1State
        '
        Me.celldataRowTemplate1State.ReadOnly = False
        Me.celldataRowTemplate1State.Initialize("State")
        '
        'celldataRowTemplate1Zip
        '
        Me.celldataRowTemplate1Zip.ReadOnly = False
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        '
        'celldataRowTemplate1ZipExt
        '
        Me.celldataRowTemplate1ZipExt.ReadOnly = False
        Me.celldataRowTemplate1ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate1Country
        '
        Me.celldataRowTemplate1Country.ReadOnly = False
        Me.celldataRowTemplate1Country.Initialize("Country")
        '
        'celldataRowTemplate1PIN
        '
        Me.celldataRowTemplate1PIN.ReadOnly = False
        Me.celldataRowTemplate1PIN.Initialize("PIN")
        '
        'celldataRowTemplate1PhoneNum
        '
        Me.celldataRowTemplate1PhoneNum.ReadOnly = False
        Me.celldataRowTemplate1PhoneNum.Initialize("PhoneNum")
        '
        'celldataRowTemplate1ValidThrough
        '
        Me.celldataRowTemplate1ValidThrough.ReadOnly = False
        Me.celldataRowTemplate1ValidThrough.Initialize("ValidThrough")
        '
        'celldataRowTemplate1Notes
        '
        Me.celldataRowTemplate1Notes.ReadOnly = False
        Me.celldataRowTemplate1Notes.Initialize("Notes")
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
        'celldataRowTemplate1TransactionResult
        '
        Me.celldataRowTemplate1TransactionResult.Initialize("TransactionResult")
        '
        'celldataRowTemplate1Processed
        '
        Me.celldataRowTemplate1Processed.Initialize("Processed")
        '
        'celldataRowTemplate1InvoiceNum
        '
        Me.celldataRowTemplate1InvoiceNum.Initialize("InvoiceNum")
        '
        'celldataRowTemplate1RevenueDesc
        '
        Me.celldataRowTemplate1RevenueDesc.Initialize("RevenueDesc")
        '
        'celldataRowTemplate1RevenueItem
        '
        Me.celldataRowTemplate1RevenueItem.Initialize("RevenueItem")
        '
        'celldataRowTemplate1CCGatewayID
        '
        Me.celldataRowTemplate1CCGatewayID.Initialize("CCGatewayID")
        '
        'celldataRowTemplate1Method
        '
        Me.celldataRowTemplate1Method.Initialize("Method")
        '
        'celldataRowTemplate1CC_TransactionID
        '
        Me.celldataRowTemplate1CC_TransactionID.Initialize("CC_TransactionID")
        '
        'celldataRowTemplate1Refunded
        '
        Me.celldataRowTemplate1Refunded.Initialize("Refunded")
        '
        'celldataRowTemplate1Voided
        '
        Me.celldataRowTemplate1Voided.Initialize("Voided")
        '
        'celldataRowTemplate1BelbenixTransactionResponse
        '
        Me.celldataRowTemplate1BelbenixTransactionResponse.Initialize("BelbenixTransactionResponse")
        '
        'celldataRowTemplate1ARB
        '
        Me.celldataRowTemplate1ARB.Initialize("ARB")
        '
        'DsCCPayments21
        '
        Me.DsCCPayments21.DataSetName = "dsCCPayments2"
        Me.DsCCPayments21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupByRow1
        '
        Me.GroupByRow1.BackColor = System.Drawing.SystemColors.Control
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ASF)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_PaymentID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentHeaderID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CardType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CardNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1NameOnCard)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address1)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Address2)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1City)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1State)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Zip)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ZipExt)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Country)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PIN)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PhoneNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ValidThrough)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Notes)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateCreated)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1DateChanged)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ChangedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TransactionResult)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Processed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1InvoiceNum)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueDesc)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RevenueItem)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CCGatewayID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Method)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CC_TransactionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Refunded)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Voided)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1BelbenixTransactionResponse)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ARB)
        '
        'cellColumnManagerRow1ASF
        '
        Me.cellColumnManagerRow1ASF.Initialize("ASF")
        '
        'cellColumnManagerRow1CC_PaymentID
        '
        Me.cellColumnManagerRow1CC_PaymentID.Initialize("CC_PaymentID")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow1PaymentHeaderID
        '
        Me.cellColumnManagerRow1PaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'cellColumnManagerRow1PaymentDate
        '
        Me.cellColumnManagerRow1PaymentDate.Initialize("PaymentDate")
        '
        'cellColumnManagerRow1Amount
        '
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        '
        'cellColumnManagerRow1CardType
        '
        Me.cellColumnManagerRow1CardType.Initialize("CardType")
        '
        'cellColumnManagerRow1CardNum
        '
        Me.cellColumnManagerRow1CardNum.Initialize("CardNum")
        '
        'cellColumnManagerRow1NameOnCard
        '
        Me.cellColumnManagerRow1NameOnCard.Initialize("NameOnCard")
        '
        'cellColumnManagerRow1Address1
        '
        Me.cellColumnManagerRow1Address1.Initialize("Address1")
        '
        'cellColumnManagerRow1Address2
        '
        Me.cellColumnManagerRow1Address2.Initialize("Address2")
        '
        'cellColumnManagerRow1City
        '
        Me.cellColumnManagerRow1City.Initialize("City")
        '
        'cellColumnManagerRow1State
        '
        Me.cellColumnManagerRow1State.Initialize("State")
        '
        'cellColumnManagerRow1Zip
        '
        Me.cellColumnManagerRow1Zip.Initialize("Zip")
        '
        'cellColumnManagerRow1ZipExt
        '
        Me.cellColumnManagerRow1ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow1Country
        '
        Me.cellColumnManagerRow1Country.Initialize("Country")
        '
        'cellColumnManagerRow1PIN
        '
        Me.cellColumnManagerRow1PIN.Initialize("PIN")
        '
        'cellColumnManagerRow1PhoneNum
        '
        Me.cellColumnManagerRow1PhoneNum.Initialize("PhoneNum")
        '
        'cellColumnManagerRow1ValidThrough
        '
        Me.cellColumnManagerRow1ValidThrough.Initialize("ValidThrough")
        '
        'cellColumnManagerRow1Notes
        '
        Me.cellColumnManagerRow1Notes.Initialize("Notes")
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
        'cellColumnManagerRow1TransactionResult
        '
        Me.cellColumnManagerRow1TransactionResult.Initialize("TransactionResult")
        '
        'cellColumnManagerRow1Processed
        '
        Me.cellColumnManagerRow1Processed.Initialize("Processed")
        '
        'cellColumnManagerRow1InvoiceNum
        '
        Me.cellColumnManagerRow1InvoiceNum.Initialize("InvoiceNum")
        '
        'cellColumnManagerRow1RevenueDesc
        '
        Me.cellColumnManagerRow1RevenueDesc.Initialize("RevenueDesc")
        '
        'cellColumnManagerRow1RevenueItem
        '
        Me.cellColumnManagerRow1RevenueItem.Initialize("RevenueItem")
        '
        'cellColumnManagerRow1CCGatewayID
        '
        Me.cellColumnManagerRow1CCGatewayID.Initialize("CCGatewayID")
        '
        'cellColumnManagerRow1Method
        '
        Me.cellColumnManagerRow1Method.Initialize("Method")
        '
        'cellColumnManagerRow1CC_TransactionID
        '
        Me.cellColumnManagerRow1CC_TransactionID.Initialize("CC_TransactionID")
        '
        'cellColumnManagerRow1Refunded
        '
        Me.cellColumnManagerRow1Refunded.Initialize("Refunded")
        '
        'cellColumnManagerRow1Voided
        '
        Me.cellColumnManagerRow1Voided.Initialize("Voided")
        '
        'cellColumnManagerRow1BelbenixTransactionResponse
        '
        Me.cellColumnManagerRow1BelbenixTransactionResponse.Initialize("BelbenixTransactionResponse")
        '
        'cellColumnManagerRow1ARB
        '
        Me.cellColumnManagerRow1ARB.Initialize("ARB")
        '
        'frmCreditCardPayments
        '
        Me.ClientSize = New System.Drawing.Size(772, 550)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ddCCGateway)
        Me.Controls.Add(Me.lnkTPN)
        Me.Controls.Add(Me.cmdExcelExport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.dgCCPayments)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCreditCardPayments"
        Me.Text = "Credit Card Payments"
        CType(Me.dgCCPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCPayments21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
