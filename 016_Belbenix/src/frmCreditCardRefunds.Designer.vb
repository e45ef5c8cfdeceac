Partial Class frmCreditCardRefunds
    Inherits Belbenix.WC_WindowsForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreditCardRefunds))
        Me.txtRefundReason = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgCCPayments = New Xceed.Grid.GridControl()
        Me.colASF1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID5 = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate1 = New Xceed.Grid.DataBoundColumn()
        Me.colAmount3 = New Xceed.Grid.DataBoundColumn()
        Me.colCardType = New Xceed.Grid.DataBoundColumn()
        Me.colCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colNameOnCard = New Xceed.Grid.DataBoundColumn()
        Me.colAddress14 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress24 = New Xceed.Grid.DataBoundColumn()
        Me.colCity4 = New Xceed.Grid.DataBoundColumn()
        Me.colState4 = New Xceed.Grid.DataBoundColumn()
        Me.colZip4 = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt4 = New Xceed.Grid.DataBoundColumn()
        Me.colCountry = New Xceed.Grid.DataBoundColumn()
        Me.colPIN = New Xceed.Grid.DataBoundColumn()
        Me.colPhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.colValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colNotes3 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated5 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged5 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy3 = New Xceed.Grid.DataBoundColumn()
        Me.colTransactionResult = New Xceed.Grid.DataBoundColumn()
        Me.colProcessed = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueDesc = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem1 = New Xceed.Grid.DataBoundColumn()
        Me.colCCGatewayID = New Xceed.Grid.DataBoundColumn()
        Me.colMethod = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TransactionID = New Xceed.Grid.DataBoundColumn()
        Me.colRefunded = New Xceed.Grid.DataBoundColumn()
        Me.colVoided = New Xceed.Grid.DataBoundColumn()
        Me.colBelbenixTransactionResponse = New Xceed.Grid.DataBoundColumn()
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
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgEventSignUps = New Xceed.Grid.GridControl()
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn()
        Me.colEventID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colFName = New Xceed.Grid.DataBoundColumn()
        Me.colLName = New Xceed.Grid.DataBoundColumn()
        Me.colPhone = New Xceed.Grid.DataBoundColumn()
        Me.colExt = New Xceed.Grid.DataBoundColumn()
        Me.colEmail = New Xceed.Grid.DataBoundColumn()
        Me.colAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCity = New Xceed.Grid.DataBoundColumn()
        Me.colState = New Xceed.Grid.DataBoundColumn()
        Me.colZip = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colComments = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colReminderType = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix = New Xceed.Grid.DataBoundColumn()
        Me.colAttendees = New Xceed.Grid.DataBoundColumn()
        Me.colOrgProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaid = New Xceed.Grid.DataBoundColumn()
        Me.colAttended = New Xceed.Grid.DataBoundColumn()
        Me.colComp = New Xceed.Grid.DataBoundColumn()
        Me.colDoNotInvoice = New Xceed.Grid.DataBoundColumn()
        Me.colEventPriceID = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colQuantity = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOnCard = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress = New Xceed.Grid.DataBoundColumn()
        Me.colCC_City = New Xceed.Grid.DataBoundColumn()
        Me.colCC_State = New Xceed.Grid.DataBoundColumn()
        Me.colCC_Zip = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CardNumber = New Xceed.Grid.DataBoundColumn()
        Me.colCC_SecurityCode = New Xceed.Grid.DataBoundColumn()
        Me.colCC_MonthExpire = New Xceed.Grid.DataBoundColumn()
        Me.colCC_YearExpire = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TypeOfCard = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentOption = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colCheckNum = New Xceed.Grid.DataBoundColumn()
        Me.colSurveyResponseID = New Xceed.Grid.DataBoundColumn()
        Me.colExpr1 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr2 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr3 = New Xceed.Grid.DataBoundColumn()
        Me.colExpr4 = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAttendeesForItem = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colIsPublic = New Xceed.Grid.DataBoundColumn()
        Me.colIsSponsorShip = New Xceed.Grid.DataBoundColumn()
        Me.colMaxItemsAvail = New Xceed.Grid.DataBoundColumn()
        Me.colTitle = New Xceed.Grid.DataBoundColumn()
        Me.colRefNo = New Xceed.Grid.DataBoundColumn()
        Me.colSignUpDate = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2EventSignUpID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2FName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2LName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Comments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ReminderType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Attendees = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Paid = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Attended = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Comp = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DoNotInvoice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2EventPriceID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Quantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_NameOnCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_BillingAddress = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_CardNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_SecurityCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_MonthExpire = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_YearExpire = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CC_TypeOfCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PaymentOption = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PaymentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2CheckNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SurveyResponseID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Expr1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Expr2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Expr3 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Expr4 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2ItemNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2AttendeesForItem = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Taxable = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2IsPublic = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2IsSponsorShip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2MaxItemsAvail = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Title = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2RefNo = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SignUpDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2InvoiceNum = New Xceed.Grid.DataCell()
        Me.DsEventSignUps1 = New Belbenix.dsEventSignUps()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2FName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2LName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Comments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ReminderType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Attendees = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OrgProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Paid = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Attended = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Comp = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DoNotInvoice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2EventPriceID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_NameOnCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_BillingAddress = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_CardNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_SecurityCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_MonthExpire = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_YearExpire = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CC_TypeOfCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PaymentOption = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2CheckNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SurveyResponseID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Expr1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Expr2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Expr3 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Expr4 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2ItemNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2AttendeesForItem = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Taxable = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2IsPublic = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2IsSponsorShip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2MaxItemsAvail = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Title = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2RefNo = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SignUpDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgEventSignUpsHT = New Xceed.Grid.GridControl()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice1 = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice1 = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee1 = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpID3 = New Xceed.Grid.DataBoundColumn()
        Me.colEventID3 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID3 = New Xceed.Grid.DataBoundColumn()
        Me.colFName3 = New Xceed.Grid.DataBoundColumn()
        Me.colLName3 = New Xceed.Grid.DataBoundColumn()
        Me.colPhone3 = New Xceed.Grid.DataBoundColumn()
        Me.colExt1 = New Xceed.Grid.DataBoundColumn()
        Me.colEmail3 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress13 = New Xceed.Grid.DataBoundColumn()
        Me.colAddress23 = New Xceed.Grid.DataBoundColumn()
        Me.colCity3 = New Xceed.Grid.DataBoundColumn()
        Me.colState3 = New Xceed.Grid.DataBoundColumn()
        Me.colZip3 = New Xceed.Grid.DataBoundColumn()
        Me.colZipExt3 = New Xceed.Grid.DataBoundColumn()
        Me.colComments1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated3 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged3 = New Xceed.Grid.DataBoundColumn()
        Me.colPrefix3 = New Xceed.Grid.DataBoundColumn()
        Me.colSuffix3 = New Xceed.Grid.DataBoundColumn()
        Me.colAttendees1 = New Xceed.Grid.DataBoundColumn()
        Me.colPaid1 = New Xceed.Grid.DataBoundColumn()
        Me.colEventPriceID1 = New Xceed.Grid.DataBoundColumn()
        Me.colAmount1 = New Xceed.Grid.DataBoundColumn()
        Me.colQuantity1 = New Xceed.Grid.DataBoundColumn()
        Me.colOrgInd1 = New Xceed.Grid.DataBoundColumn()
        Me.colOrgName3 = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentType = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOnCard1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_City1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_State1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_Zip1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CardNumber1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_SecurityCode1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_MonthExpire1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_YearExpire1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TypeOfCard1 = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3UnitPrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3BasePrice = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3FlatFee = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3EventSignUpID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3EventID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3FName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3LName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Phone = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Ext = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Email = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Address1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Address2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Comments = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Prefix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Suffix = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Attendees = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Paid = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3EventPriceID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Quantity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3OrgInd = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3OrgName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3PaymentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_NameOnCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_BillingAddress = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_City = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_State = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_Zip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_CardNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_SecurityCode = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_MonthExpire = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_YearExpire = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3CC_TypeOfCard = New Xceed.Grid.DataCell()
        Me.DsEventSignUpsHT1 = New Belbenix.dsEventSignUpsHT()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3UnitPrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3BasePrice = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FlatFee = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventSignUpID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3FName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3LName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Phone = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Ext = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Email = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Address1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Address2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Comments = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Prefix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Suffix = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Attendees = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Paid = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3EventPriceID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Quantity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OrgInd = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3OrgName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3PaymentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_NameOnCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_BillingAddress = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_City = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_State = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_Zip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_CardNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_SecurityCode = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_MonthExpire = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_YearExpire = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3CC_TypeOfCard = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgOnlinePaymentsHT = New Xceed.Grid.GridControl()
        Me.colASF = New Xceed.Grid.DataBoundColumn()
        Me.colID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNumber = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID4 = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colAmount2 = New Xceed.Grid.DataBoundColumn()
        Me.colNotes2 = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated4 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged4 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CreditCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_ValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOncard2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress11 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingCity = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingState = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZip = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PIN = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_TypeOfCard2 = New Xceed.Grid.DataBoundColumn()
        Me.colAmountDue = New Xceed.Grid.DataBoundColumn()
        Me.colRevenueItem = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate4 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate4ASF = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4InvoiceNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4InvoiceLineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_CreditCardNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_ValidThrough = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_NameOncard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_BillingZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_PIN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_PhoneNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4CC_TypeOfCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4AmountDue = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate4RevenueItem = New Xceed.Grid.DataCell()
        Me.DsPaymentsHT1 = New Belbenix.dsPaymentsHT()
        Me.GroupByRow4 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow4 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow4ASF = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4InvoiceNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4InvoiceLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_CreditCardNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_ValidThrough = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_NameOncard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_BillingZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_PIN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_PhoneNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4CC_TypeOfCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4AmountDue = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow4RevenueItem = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgWebInput = New Xceed.Grid.GridControl()
        Me.colID1 = New Xceed.Grid.DataBoundColumn()
        Me.colResponseID = New Xceed.Grid.DataBoundColumn()
        Me.colResponseDate = New Xceed.Grid.DataBoundColumn()
        Me.colQuestion = New Xceed.Grid.DataBoundColumn()
        Me.colResponse = New Xceed.Grid.DataBoundColumn()
        Me.colPageName = New Xceed.Grid.DataBoundColumn()
        Me.colEncrypted = New Xceed.Grid.DataBoundColumn()
        Me.colContentID = New Xceed.Grid.DataBoundColumn()
        Me.dataRowTemplate5 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate5ID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5ResponseID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5ResponseDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Question = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Response = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5PageName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5Encrypted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate5ContentID = New Xceed.Grid.DataCell()
        Me.dsWebInput = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.GroupByRow5 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow5 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow5ID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ResponseID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ResponseDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Question = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Response = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5PageName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5Encrypted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow5ContentID = New Xceed.Grid.ColumnManagerCell()
        Me.DsCCPayments1 = New Belbenix.dsCCPayments()
        Me.daEventSignUpsHT = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.daEventSignUps = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daPaymentsHT = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daCCPayment = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.ddAdjustmentType = New System.Windows.Forms.ComboBox()
        Me.DsAdjustmentTypes1 = New Belbenix.dsAdjustmentTypes()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.daAdjustmentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.txtBatchNum = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRefNo = New System.Windows.Forms.TextBox()
        Me.colARB = New Xceed.Grid.DataBoundColumn()
        Me.cellColumnManagerRow1ARB = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ARB = New Xceed.Grid.DataCell()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgCCPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCPayments21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgEventSignUps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEventSignUps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgEventSignUpsHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEventSignUpsHT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgOnlinePaymentsHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPaymentsHT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgWebInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsWebInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCPayments1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRefundReason
        '
        Me.txtRefundReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRefundReason.Location = New System.Drawing.Point(146, 42)
        Me.txtRefundReason.Name = "txtRefundReason"
        Me.txtRefundReason.Size = New System.Drawing.Size(437, 22)
        Me.txtRefundReason.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Refund Reason:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(261, 26)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Credit Card Refunds"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSubmit.Location = New System.Drawing.Point(600, 102)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(75, 23)
        Me.cmdSubmit.TabIndex = 4
        Me.cmdSubmit.Text = "Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(681, 102)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 131)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(744, 359)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgCCPayments)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(736, 332)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Credit Card Payment"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgCCPayments
        '
        Me.dgCCPayments.Columns.Add(Me.colASF1)
        Me.dgCCPayments.Columns.Add(Me.colCC_PaymentID)
        Me.dgCCPayments.Columns.Add(Me.colProfileID5)
        Me.dgCCPayments.Columns.Add(Me.colPaymentHeaderID)
        Me.dgCCPayments.Columns.Add(Me.colPaymentDate1)
        Me.dgCCPayments.Columns.Add(Me.colAmount3)
        Me.dgCCPayments.Columns.Add(Me.colCardType)
        Me.dgCCPayments.Columns.Add(Me.colCardNum)
        Me.dgCCPayments.Columns.Add(Me.colNameOnCard)
        Me.dgCCPayments.Columns.Add(Me.colAddress14)
        Me.dgCCPayments.Columns.Add(Me.colAddress24)
        Me.dgCCPayments.Columns.Add(Me.colCity4)
        Me.dgCCPayments.Columns.Add(Me.colState4)
        Me.dgCCPayments.Columns.Add(Me.colZip4)
        Me.dgCCPayments.Columns.Add(Me.colZipExt4)
        Me.dgCCPayments.Columns.Add(Me.colCountry)
        Me.dgCCPayments.Columns.Add(Me.colPIN)
        Me.dgCCPayments.Columns.Add(Me.colPhoneNum)
        Me.dgCCPayments.Columns.Add(Me.colValidThrough)
        Me.dgCCPayments.Columns.Add(Me.colNotes3)
        Me.dgCCPayments.Columns.Add(Me.colDateCreated5)
        Me.dgCCPayments.Columns.Add(Me.colDateChanged5)
        Me.dgCCPayments.Columns.Add(Me.colChangedBy3)
        Me.dgCCPayments.Columns.Add(Me.colTransactionResult)
        Me.dgCCPayments.Columns.Add(Me.colProcessed)
        Me.dgCCPayments.Columns.Add(Me.colInvoiceNum1)
        Me.dgCCPayments.Columns.Add(Me.colRevenueDesc)
        Me.dgCCPayments.Columns.Add(Me.colRevenueItem1)
        Me.dgCCPayments.Columns.Add(Me.colCCGatewayID)
        Me.dgCCPayments.Columns.Add(Me.colMethod)
        Me.dgCCPayments.Columns.Add(Me.colCC_TransactionID)
        Me.dgCCPayments.Columns.Add(Me.colRefunded)
        Me.dgCCPayments.Columns.Add(Me.colVoided)
        Me.dgCCPayments.Columns.Add(Me.colBelbenixTransactionResponse)
        Me.dgCCPayments.Columns.Add(Me.colARB)
        Me.dgCCPayments.DataMember = "CC_Payment"
        Me.dgCCPayments.DataRowTemplate = Me.dataRowTemplate1
        Me.dgCCPayments.DataSource = Me.DsCCPayments21
        Me.dgCCPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCCPayments.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgCCPayments.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgCCPayments.Location = New System.Drawing.Point(3, 3)
        Me.dgCCPayments.Name = "dgCCPayments"
        Me.dgCCPayments.ReadOnly = True
        Me.dgCCPayments.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.dgCCPayments.Size = New System.Drawing.Size(730, 326)
        Me.dgCCPayments.TabIndex = 0
        '
        'colASF1
        '
        Me.colASF1.Title = "ASF"
        Me.colASF1.VisibleIndex = 0
        Me.colASF1.Initialize("ASF")
        '
        'colCC_PaymentID
        '
        Me.colCC_PaymentID.Title = "CC_PaymentID"
        Me.colCC_PaymentID.VisibleIndex = 1
        Me.colCC_PaymentID.Initialize("CC_PaymentID")
        '
        'colProfileID5
        '
        Me.colProfileID5.Title = "ProfileID"
        Me.colProfileID5.VisibleIndex = 2
        Me.colProfileID5.Initialize("ProfileID")
        '
        'colPaymentHeaderID
        '
        Me.colPaymentHeaderID.Title = "PaymentHeaderID"
        Me.colPaymentHeaderID.VisibleIndex = 3
        Me.colPaymentHeaderID.Initialize("PaymentHeaderID")
        '
        'colPaymentDate1
        '
        Me.colPaymentDate1.Title = "PaymentDate"
        Me.colPaymentDate1.VisibleIndex = 4
        Me.colPaymentDate1.Initialize("PaymentDate")
        '
        'colAmount3
        '
        Me.colAmount3.Title = "Amount"
        Me.colAmount3.VisibleIndex = 5
        Me.colAmount3.Initialize("Amount")
        '
        'colCardType
        '
        Me.colCardType.Title = "CardType"
        Me.colCardType.VisibleIndex = 6
        Me.colCardType.Initialize("CardType")
        '
        'colCardNum
        '
        Me.colCardNum.Title = "CardNum"
        Me.colCardNum.VisibleIndex = 7
        Me.colCardNum.Initialize("CardNum")
        '
        'colNameOnCard
        '
        Me.colNameOnCard.Title = "NameOnCard"
        Me.colNameOnCard.VisibleIndex = 8
        Me.colNameOnCard.Initialize("NameOnCard")
        '
        'colAddress14
        '
        Me.colAddress14.Title = "Address1"
        Me.colAddress14.VisibleIndex = 9
        Me.colAddress14.Initialize("Address1")
        '
        'colAddress24
        '
        Me.colAddress24.Title = "Address2"
        Me.colAddress24.VisibleIndex = 10
        Me.colAddress24.Initialize("Address2")
        '
        'colCity4
        '
        Me.colCity4.Title = "City"
        Me.colCity4.VisibleIndex = 11
        Me.colCity4.Initialize("City")
        '
        'colState4
        '
        Me.colState4.Title = "State/Prov"
        Me.colState4.VisibleIndex = 12
        Me.colState4.Initialize("State")
        '
        'colZip4
        '
        Me.colZip4.Title = "Zip/Postal Code"
        Me.colZip4.VisibleIndex = 13
        Me.colZip4.Width = 113
        Me.colZip4.Initialize("Zip")
        '
        'colZipExt4
        '
        Me.colZipExt4.Title = "ZipExt"
        Me.colZipExt4.VisibleIndex = 14
        Me.colZipExt4.Initialize("ZipExt")
        '
        'colCountry
        '
        Me.colCountry.Title = "Country"
        Me.colCountry.VisibleIndex = 15
        Me.colCountry.Initialize("Country")
        '
        'colPIN
        '
        Me.colPIN.Title = "PIN"
        Me.colPIN.VisibleIndex = 16
        Me.colPIN.Initialize("PIN")
        '
        'colPhoneNum
        '
        Me.colPhoneNum.Title = "PhoneNum"
        Me.colPhoneNum.VisibleIndex = 17
        Me.colPhoneNum.Initialize("PhoneNum")
        '
        'colValidThrough
        '
        Me.colValidThrough.Title = "ValidThrough"
        Me.colValidThrough.VisibleIndex = 18
        Me.colValidThrough.Initialize("ValidThrough")
        '
        'colNotes3
        '
        Me.colNotes3.Title = "Notes"
        Me.colNotes3.VisibleIndex = 19
        Me.colNotes3.Initialize("Notes")
        '
        'colDateCreated5
        '
        Me.colDateCreated5.Title = "DateCreated"
        Me.colDateCreated5.VisibleIndex = 20
        Me.colDateCreated5.Initialize("DateCreated")
        '
        'colDateChanged5
        '
        Me.colDateChanged5.Title = "DateChanged"
        Me.colDateChanged5.VisibleIndex = 21
        Me.colDateChanged5.Initialize("DateChanged")
        '
        'colChangedBy3
        '
        Me.colChangedBy3.Title = "ChangedBy"
        Me.colChangedBy3.VisibleIndex = 22
        Me.colChangedBy3.Initialize("ChangedBy")
        '
        'colTransactionResult
        '
        Me.colTransactionResult.Title = "TransactionResult"
        Me.colTransactionResult.VisibleIndex = 23
        Me.colTransactionResult.Initialize("TransactionResult")
        '
        'colProcessed
        '
        Me.colProcessed.Title = "Processed"
        Me.colProcessed.VisibleIndex = 24
        Me.colProcessed.Initialize("Processed")
        '
        'colInvoiceNum1
        '
        Me.colInvoiceNum1.Title = "InvoiceNum"
        Me.colInvoiceNum1.VisibleIndex = 25
        Me.colInvoiceNum1.Initialize("InvoiceNum")
        '
        'colRevenueDesc
        '
        Me.colRevenueDesc.Title = "RevenueDesc"
        Me.colRevenueDesc.VisibleIndex = 26
        Me.colRevenueDesc.Initialize("RevenueDesc")
        '
        'colRevenueItem1
        '
        Me.colRevenueItem1.Title = "RevenueItem"
        Me.colRevenueItem1.VisibleIndex = 27
        Me.colRevenueItem1.Initialize("RevenueItem")
        '
        'colCCGatewayID
        '
        Me.colCCGatewayID.Title = "CCGatewayID"
        Me.colCCGatewayID.VisibleIndex = 28
        Me.colCCGatewayID.Initialize("CCGatewayID")
        '
        'colMethod
        '
        Me.colMethod.Title = "Method"
        Me.colMethod.VisibleIndex = 29
        Me.colMethod.Initialize("Method")
        '
        'colCC_TransactionID
        '
        Me.colCC_TransactionID.Title = "CC_TransactionID"
        Me.colCC_TransactionID.VisibleIndex = 30
        Me.colCC_TransactionID.Initialize("CC_TransactionID")
        '
        'colRefunded
        '
        Me.colRefunded.Title = "Refunded"
        Me.colRefunded.VisibleIndex = 31
        Me.colRefunded.Initialize("Refunded")
        '
        'colVoided
        '
        Me.colVoided.Title = "Voided"
        Me.colVoided.VisibleIndex = 32
        Me.colVoided.Initialize("Voided")
        '
        'colBelbenixTransactionResponse
        '
        Me.colBelbenixTransactionResponse.Title = "BelbenixTransactionResponse"
        Me.colBelbenixTransactionResponse.VisibleIndex = 33
        Me.colBelbenixTransactionResponse.Initialize("BelbenixTransactionResponse")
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
        Me.celldataRowTemplate1Amount.FormatSpecifier = "c"
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1CardType
        '
        Me.celldataRowTemplate1CardType.Initialize("CardType")
        '
        'celldataRowTemplate1CardNum
        '
        Me.celldataRowTemplate1CardNum.Initialize("CardNum")
        '
        'celldataRowTemplate1NameOnCard
        '
        Me.celldataRowTemplate1NameOnCard.Initialize("NameOnCard")
        '
        'celldataRowTemplate1Address1
        '
        Me.celldataRowTemplate1Address1.Initialize("Address1")
        '
        'celldataRowTemplate1Address2
        '
        Me.celldataRowTemplate1Address2.Initialize("Address2")
        '
        'celldataRowTemplate1City
        '
        Me.celldataRowTemplate1City.Initialize("City")
        '
        'celldataRowTemplate1State
        '
        Me.celldataRowTemplate1State.Initialize("State")
        '
        'celldataRowTemplate1Zip
        '
        Me.celldataRowTemplate1Zip.Initialize("Zip")
        '
        'celldataRowTemplate1ZipExt
        '
        Me.celldataRowTemplate1ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate1Country
        '
        Me.celldataRowTemplate1Country.Initialize("Country")
        '
        'celldataRowTemplate1PIN
        '
        Me.celldataRowTemplate1PIN.Initialize("PIN")
        '
        'celldataRowTemplate1PhoneNum
        '
        Me.celldataRowTemplate1PhoneNum.Initialize("PhoneNum")
        '
        'celldataRowTemplate1ValidThrough
        '
        Me.celldataRowTemplate1ValidThrough.Initialize("ValidThrough")
        '
        'celldataRowTemplate1Notes
        '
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
        'DsCCPayments21
        '
        Me.DsCCPayments21.DataSetName = "dsCCPayments2"
        Me.DsCCPayments21.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgEventSignUps)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(736, 333)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Event Sign Ups"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgEventSignUps
        '
        Me.dgEventSignUps.Columns.Add(Me.colEventSignUpID)
        Me.dgEventSignUps.Columns.Add(Me.colEventID)
        Me.dgEventSignUps.Columns.Add(Me.colProfileID)
        Me.dgEventSignUps.Columns.Add(Me.colFName)
        Me.dgEventSignUps.Columns.Add(Me.colLName)
        Me.dgEventSignUps.Columns.Add(Me.colPhone)
        Me.dgEventSignUps.Columns.Add(Me.colExt)
        Me.dgEventSignUps.Columns.Add(Me.colEmail)
        Me.dgEventSignUps.Columns.Add(Me.colAddress1)
        Me.dgEventSignUps.Columns.Add(Me.colAddress2)
        Me.dgEventSignUps.Columns.Add(Me.colCity)
        Me.dgEventSignUps.Columns.Add(Me.colState)
        Me.dgEventSignUps.Columns.Add(Me.colZip)
        Me.dgEventSignUps.Columns.Add(Me.colZipExt)
        Me.dgEventSignUps.Columns.Add(Me.colComments)
        Me.dgEventSignUps.Columns.Add(Me.colDateCreated)
        Me.dgEventSignUps.Columns.Add(Me.colDateChanged)
        Me.dgEventSignUps.Columns.Add(Me.colReminderType)
        Me.dgEventSignUps.Columns.Add(Me.colPrefix)
        Me.dgEventSignUps.Columns.Add(Me.colSuffix)
        Me.dgEventSignUps.Columns.Add(Me.colAttendees)
        Me.dgEventSignUps.Columns.Add(Me.colOrgProfileID)
        Me.dgEventSignUps.Columns.Add(Me.colPaid)
        Me.dgEventSignUps.Columns.Add(Me.colAttended)
        Me.dgEventSignUps.Columns.Add(Me.colComp)
        Me.dgEventSignUps.Columns.Add(Me.colDoNotInvoice)
        Me.dgEventSignUps.Columns.Add(Me.colEventPriceID)
        Me.dgEventSignUps.Columns.Add(Me.colAmount)
        Me.dgEventSignUps.Columns.Add(Me.colQuantity)
        Me.dgEventSignUps.Columns.Add(Me.colOrgInd)
        Me.dgEventSignUps.Columns.Add(Me.colOrgName)
        Me.dgEventSignUps.Columns.Add(Me.colCC_NameOnCard)
        Me.dgEventSignUps.Columns.Add(Me.colCC_BillingAddress)
        Me.dgEventSignUps.Columns.Add(Me.colCC_City)
        Me.dgEventSignUps.Columns.Add(Me.colCC_State)
        Me.dgEventSignUps.Columns.Add(Me.colCC_Zip)
        Me.dgEventSignUps.Columns.Add(Me.colCC_CardNumber)
        Me.dgEventSignUps.Columns.Add(Me.colCC_SecurityCode)
        Me.dgEventSignUps.Columns.Add(Me.colCC_MonthExpire)
        Me.dgEventSignUps.Columns.Add(Me.colCC_YearExpire)
        Me.dgEventSignUps.Columns.Add(Me.colCC_TypeOfCard)
        Me.dgEventSignUps.Columns.Add(Me.colPaymentOption)
        Me.dgEventSignUps.Columns.Add(Me.colPaymentTypeID)
        Me.dgEventSignUps.Columns.Add(Me.colCheckNum)
        Me.dgEventSignUps.Columns.Add(Me.colSurveyResponseID)
        Me.dgEventSignUps.Columns.Add(Me.colExpr1)
        Me.dgEventSignUps.Columns.Add(Me.colExpr2)
        Me.dgEventSignUps.Columns.Add(Me.colExpr3)
        Me.dgEventSignUps.Columns.Add(Me.colExpr4)
        Me.dgEventSignUps.Columns.Add(Me.colItemNum)
        Me.dgEventSignUps.Columns.Add(Me.colUnitPrice)
        Me.dgEventSignUps.Columns.Add(Me.colBasePrice)
        Me.dgEventSignUps.Columns.Add(Me.colFlatFee)
        Me.dgEventSignUps.Columns.Add(Me.colDescr)
        Me.dgEventSignUps.Columns.Add(Me.colAttendeesForItem)
        Me.dgEventSignUps.Columns.Add(Me.colTaxable)
        Me.dgEventSignUps.Columns.Add(Me.colIsPublic)
        Me.dgEventSignUps.Columns.Add(Me.colIsSponsorShip)
        Me.dgEventSignUps.Columns.Add(Me.colMaxItemsAvail)
        Me.dgEventSignUps.Columns.Add(Me.colTitle)
        Me.dgEventSignUps.Columns.Add(Me.colRefNo)
        Me.dgEventSignUps.Columns.Add(Me.colSignUpDate)
        Me.dgEventSignUps.Columns.Add(Me.colInvoiceNum)
        Me.dgEventSignUps.DataMember = "EventSignUps"
        Me.dgEventSignUps.DataRowTemplate = Me.dataRowTemplate2
        Me.dgEventSignUps.DataSource = Me.DsEventSignUps1
        Me.dgEventSignUps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEventSignUps.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgEventSignUps.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgEventSignUps.Location = New System.Drawing.Point(3, 3)
        Me.dgEventSignUps.Name = "dgEventSignUps"
        Me.dgEventSignUps.ReadOnly = True
        Me.dgEventSignUps.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.dgEventSignUps.Size = New System.Drawing.Size(730, 327)
        Me.dgEventSignUps.TabIndex = 0
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.VisibleIndex = 0
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colEventID
        '
        Me.colEventID.Title = "EventID"
        Me.colEventID.VisibleIndex = 1
        Me.colEventID.Initialize("EventID")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 2
        Me.colProfileID.Initialize("ProfileID")
        '
        'colFName
        '
        Me.colFName.Title = "FName"
        Me.colFName.VisibleIndex = 3
        Me.colFName.Initialize("FName")
        '
        'colLName
        '
        Me.colLName.Title = "LName"
        Me.colLName.VisibleIndex = 4
        Me.colLName.Initialize("LName")
        '
        'colPhone
        '
        Me.colPhone.Title = "Phone"
        Me.colPhone.VisibleIndex = 5
        Me.colPhone.Initialize("Phone")
        '
        'colExt
        '
        Me.colExt.Title = "Ext"
        Me.colExt.VisibleIndex = 6
        Me.colExt.Initialize("Ext")
        '
        'colEmail
        '
        Me.colEmail.Title = "Email"
        Me.colEmail.VisibleIndex = 7
        Me.colEmail.Initialize("Email")
        '
        'colAddress1
        '
        Me.colAddress1.Title = "Address1"
        Me.colAddress1.VisibleIndex = 8
        Me.colAddress1.Initialize("Address1")
        '
        'colAddress2
        '
        Me.colAddress2.Title = "Address2"
        Me.colAddress2.VisibleIndex = 9
        Me.colAddress2.Initialize("Address2")
        '
        'colCity
        '
        Me.colCity.Title = "City"
        Me.colCity.VisibleIndex = 10
        Me.colCity.Initialize("City")
        '
        'colState
        '
        Me.colState.Title = "State/Prov"
        Me.colState.VisibleIndex = 11
        Me.colState.Initialize("State")
        '
        'colZip
        '
        Me.colZip.Title = "Zip/Postal Code"
        Me.colZip.VisibleIndex = 12
        Me.colZip.Width = 117
        Me.colZip.Initialize("Zip")
        '
        'colZipExt
        '
        Me.colZipExt.Title = "ZipExt"
        Me.colZipExt.VisibleIndex = 13
        Me.colZipExt.Initialize("ZipExt")
        '
        'colComments
        '
        Me.colComments.Title = "Comments"
        Me.colComments.VisibleIndex = 14
        Me.colComments.Initialize("Comments")
        '
        'colDateCreated
        '
        Me.colDateCreated.Title = "DateCreated"
        Me.colDateCreated.VisibleIndex = 15
        Me.colDateCreated.Initialize("DateCreated")
        '
        'colDateChanged
        '
        Me.colDateChanged.Title = "DateChanged"
        Me.colDateChanged.VisibleIndex = 16
        Me.colDateChanged.Initialize("DateChanged")
        '
        'colReminderType
        '
        Me.colReminderType.Title = "ReminderType"
        Me.colReminderType.VisibleIndex = 17
        Me.colReminderType.Initialize("ReminderType")
        '
        'colPrefix
        '
        Me.colPrefix.Title = "Prefix"
        Me.colPrefix.VisibleIndex = 18
        Me.colPrefix.Initialize("Prefix")
        '
        'colSuffix
        '
        Me.colSuffix.Title = "Suffix"
        Me.colSuffix.VisibleIndex = 19
        Me.colSuffix.Initialize("Suffix")
        '
        'colAttendees
        '
        Me.colAttendees.Title = "Attendees"
        Me.colAttendees.VisibleIndex = 20
        Me.colAttendees.Initialize("Attendees")
        '
        'colOrgProfileID
        '
        Me.colOrgProfileID.Title = "OrgProfileID"
        Me.colOrgProfileID.VisibleIndex = 21
        Me.colOrgProfileID.Initialize("OrgProfileID")
        '
        'colPaid
        '
        Me.colPaid.Title = "Paid"
        Me.colPaid.VisibleIndex = 22
        Me.colPaid.Initialize("Paid")
        '
        'colAttended
        '
        Me.colAttended.Title = "Attended"
        Me.colAttended.VisibleIndex = 23
        Me.colAttended.Initialize("Attended")
        '
        'colComp
        '
        Me.colComp.Title = "Comp"
        Me.colComp.VisibleIndex = 24
        Me.colComp.Initialize("Comp")
        '
        'colDoNotInvoice
        '
        Me.colDoNotInvoice.Title = "DoNotInvoice"
        Me.colDoNotInvoice.VisibleIndex = 25
        Me.colDoNotInvoice.Initialize("DoNotInvoice")
        '
        'colEventPriceID
        '
        Me.colEventPriceID.Title = "EventPriceID"
        Me.colEventPriceID.VisibleIndex = 26
        Me.colEventPriceID.Initialize("EventPriceID")
        '
        'colAmount
        '
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 27
        Me.colAmount.Initialize("Amount")
        '
        'colQuantity
        '
        Me.colQuantity.Title = "Quantity"
        Me.colQuantity.VisibleIndex = 28
        Me.colQuantity.Initialize("Quantity")
        '
        'colOrgInd
        '
        Me.colOrgInd.Title = "OrgInd"
        Me.colOrgInd.VisibleIndex = 29
        Me.colOrgInd.Initialize("OrgInd")
        '
        'colOrgName
        '
        Me.colOrgName.Title = "OrgName"
        Me.colOrgName.VisibleIndex = 30
        Me.colOrgName.Initialize("OrgName")
        '
        'colCC_NameOnCard
        '
        Me.colCC_NameOnCard.Title = "CC_NameOnCard"
        Me.colCC_NameOnCard.VisibleIndex = 31
        Me.colCC_NameOnCard.Width = 132
        Me.colCC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'colCC_BillingAddress
        '
        Me.colCC_BillingAddress.Title = "CC_BillingAddress"
        Me.colCC_BillingAddress.VisibleIndex = 32
        Me.colCC_BillingAddress.Width = 137
        Me.colCC_BillingAddress.Initialize("CC_BillingAddress")
        '
        'colCC_City
        '
        Me.colCC_City.Title = "CC_City"
        Me.colCC_City.VisibleIndex = 33
        Me.colCC_City.Initialize("CC_City")
        '
        'colCC_State
        '
        Me.colCC_State.Title = "CC_State"
        Me.colCC_State.VisibleIndex = 34
        Me.colCC_State.Initialize("CC_State")
        '
        'colCC_Zip
        '
        Me.colCC_Zip.Title = "CC_Zip"
        Me.colCC_Zip.VisibleIndex = 35
        Me.colCC_Zip.Initialize("CC_Zip")
        '
        'colCC_CardNumber
        '
        Me.colCC_CardNumber.Title = "CC_CardNumber"
        Me.colCC_CardNumber.VisibleIndex = 36
        Me.colCC_CardNumber.Initialize("CC_CardNumber")
        '
        'colCC_SecurityCode
        '
        Me.colCC_SecurityCode.Title = "CC_SecurityCode"
        Me.colCC_SecurityCode.VisibleIndex = 37
        Me.colCC_SecurityCode.Initialize("CC_SecurityCode")
        '
        'colCC_MonthExpire
        '
        Me.colCC_MonthExpire.Title = "CC_MonthExpire"
        Me.colCC_MonthExpire.VisibleIndex = 38
        Me.colCC_MonthExpire.Initialize("CC_MonthExpire")
        '
        'colCC_YearExpire
        '
        Me.colCC_YearExpire.Title = "CC_YearExpire"
        Me.colCC_YearExpire.VisibleIndex = 39
        Me.colCC_YearExpire.Initialize("CC_YearExpire")
        '
        'colCC_TypeOfCard
        '
        Me.colCC_TypeOfCard.Title = "CC_TypeOfCard"
        Me.colCC_TypeOfCard.VisibleIndex = 40
        Me.colCC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'colPaymentOption
        '
        Me.colPaymentOption.Title = "PaymentOption"
        Me.colPaymentOption.VisibleIndex = 41
        Me.colPaymentOption.Initialize("PaymentOption")
        '
        'colPaymentTypeID
        '
        Me.colPaymentTypeID.Title = "PaymentTypeID"
        Me.colPaymentTypeID.VisibleIndex = 42
        Me.colPaymentTypeID.Initialize("PaymentTypeID")
        '
        'colCheckNum
        '
        Me.colCheckNum.Title = "CheckNum"
        Me.colCheckNum.VisibleIndex = 43
        Me.colCheckNum.Initialize("CheckNum")
        '
        'colSurveyResponseID
        '
        Me.colSurveyResponseID.Title = "SurveyResponseID"
        Me.colSurveyResponseID.VisibleIndex = 44
        Me.colSurveyResponseID.Initialize("SurveyResponseID")
        '
        'colExpr1
        '
        Me.colExpr1.Title = "Expr1"
        Me.colExpr1.VisibleIndex = 45
        Me.colExpr1.Initialize("Expr1")
        '
        'colExpr2
        '
        Me.colExpr2.Title = "Expr2"
        Me.colExpr2.VisibleIndex = 46
        Me.colExpr2.Initialize("Expr2")
        '
        'colExpr3
        '
        Me.colExpr3.Title = "Expr3"
        Me.colExpr3.VisibleIndex = 47
        Me.colExpr3.Initialize("Expr3")
        '
        'colExpr4
        '
        Me.colExpr4.Title = "Expr4"
        Me.colExpr4.VisibleIndex = 48
        Me.colExpr4.Initialize("Expr4")
        '
        'colItemNum
        '
        Me.colItemNum.Title = "ItemNum"
        Me.colItemNum.VisibleIndex = 49
        Me.colItemNum.Initialize("ItemNum")
        '
        'colUnitPrice
        '
        Me.colUnitPrice.Title = "UnitPrice"
        Me.colUnitPrice.VisibleIndex = 50
        Me.colUnitPrice.Initialize("UnitPrice")
        '
        'colBasePrice
        '
        Me.colBasePrice.Title = "BasePrice"
        Me.colBasePrice.VisibleIndex = 51
        Me.colBasePrice.Initialize("BasePrice")
        '
        'colFlatFee
        '
        Me.colFlatFee.Title = "FlatFee"
        Me.colFlatFee.VisibleIndex = 52
        Me.colFlatFee.Initialize("FlatFee")
        '
        'colDescr
        '
        Me.colDescr.Title = "Descr"
        Me.colDescr.VisibleIndex = 53
        Me.colDescr.Initialize("Descr")
        '
        'colAttendeesForItem
        '
        Me.colAttendeesForItem.Title = "AttendeesForItem"
        Me.colAttendeesForItem.VisibleIndex = 54
        Me.colAttendeesForItem.Initialize("AttendeesForItem")
        '
        'colTaxable
        '
        Me.colTaxable.Title = "Taxable"
        Me.colTaxable.VisibleIndex = 55
        Me.colTaxable.Initialize("Taxable")
        '
        'colIsPublic
        '
        Me.colIsPublic.Title = "IsPublic"
        Me.colIsPublic.VisibleIndex = 56
        Me.colIsPublic.Initialize("IsPublic")
        '
        'colIsSponsorShip
        '
        Me.colIsSponsorShip.Title = "IsSponsorShip"
        Me.colIsSponsorShip.VisibleIndex = 57
        Me.colIsSponsorShip.Initialize("IsSponsorShip")
        '
        'colMaxItemsAvail
        '
        Me.colMaxItemsAvail.Title = "MaxItemsAvail"
        Me.colMaxItemsAvail.VisibleIndex = 58
        Me.colMaxItemsAvail.Initialize("MaxItemsAvail")
        '
        'colTitle
        '
        Me.colTitle.Title = "Title"
        Me.colTitle.VisibleIndex = 59
        Me.colTitle.Initialize("Title")
        '
        'colRefNo
        '
        Me.colRefNo.Title = "RefNo"
        Me.colRefNo.VisibleIndex = 60
        Me.colRefNo.Initialize("RefNo")
        '
        'colSignUpDate
        '
        Me.colSignUpDate.Title = "SignUpDate"
        Me.colSignUpDate.VisibleIndex = 61
        Me.colSignUpDate.Initialize("SignUpDate")
        '
        'colInvoiceNum
        '
        Me.colInvoiceNum.Title = "InvoiceNum"
        Me.colInvoiceNum.VisibleIndex = 62
        Me.colInvoiceNum.Initialize("InvoiceNum")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventSignUpID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2LName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Phone)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Ext)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Email)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Address2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2City)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2State)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Zip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ZipExt)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Comments)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateCreated)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DateChanged)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ReminderType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Prefix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Suffix)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Attendees)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgProfileID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Paid)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Attended)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Comp)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2DoNotInvoice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventPriceID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Amount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Quantity)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgInd)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2OrgName)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_NameOnCard)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_BillingAddress)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_City)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_State)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_Zip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_CardNumber)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_SecurityCode)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_MonthExpire)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_YearExpire)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CC_TypeOfCard)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentOption)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentTypeID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CheckNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SurveyResponseID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Expr1)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Expr2)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Expr3)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Expr4)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ItemNum)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2UnitPrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2BasePrice)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2FlatFee)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Descr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AttendeesForItem)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Taxable)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2IsPublic)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2IsSponsorShip)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2MaxItemsAvail)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Title)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RefNo)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2SignUpDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2InvoiceNum)
        '
        'celldataRowTemplate2EventSignUpID
        '
        Me.celldataRowTemplate2EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate2EventID
        '
        Me.celldataRowTemplate2EventID.Initialize("EventID")
        '
        'celldataRowTemplate2ProfileID
        '
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate2FName
        '
        Me.celldataRowTemplate2FName.Initialize("FName")
        '
        'celldataRowTemplate2LName
        '
        Me.celldataRowTemplate2LName.Initialize("LName")
        '
        'celldataRowTemplate2Phone
        '
        Me.celldataRowTemplate2Phone.Initialize("Phone")
        '
        'celldataRowTemplate2Ext
        '
        Me.celldataRowTemplate2Ext.Initialize("Ext")
        '
        'celldataRowTemplate2Email
        '
        Me.celldataRowTemplate2Email.Initialize("Email")
        '
        'celldataRowTemplate2Address1
        '
        Me.celldataRowTemplate2Address1.Initialize("Address1")
        '
        'celldataRowTemplate2Address2
        '
        Me.celldataRowTemplate2Address2.Initialize("Address2")
        '
        'celldataRowTemplate2City
        '
        Me.celldataRowTemplate2City.Initialize("City")
        '
        'celldataRowTemplate2State
        '
        Me.celldataRowTemplate2State.Initialize("State")
        '
        'celldataRowTemplate2Zip
        '
        Me.celldataRowTemplate2Zip.Initialize("Zip")
        '
        'celldataRowTemplate2ZipExt
        '
        Me.celldataRowTemplate2ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate2Comments
        '
        Me.celldataRowTemplate2Comments.Initialize("Comments")
        '
        'celldataRowTemplate2DateCreated
        '
        Me.celldataRowTemplate2DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate2DateChanged
        '
        Me.celldataRowTemplate2DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate2ReminderType
        '
        Me.celldataRowTemplate2ReminderType.Initialize("ReminderType")
        '
        'celldataRowTemplate2Prefix
        '
        Me.celldataRowTemplate2Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate2Suffix
        '
        Me.celldataRowTemplate2Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate2Attendees
        '
        Me.celldataRowTemplate2Attendees.Initialize("Attendees")
        '
        'celldataRowTemplate2OrgProfileID
        '
        Me.celldataRowTemplate2OrgProfileID.Initialize("OrgProfileID")
        '
        'celldataRowTemplate2Paid
        '
        Me.celldataRowTemplate2Paid.Initialize("Paid")
        '
        'celldataRowTemplate2Attended
        '
        Me.celldataRowTemplate2Attended.Initialize("Attended")
        '
        'celldataRowTemplate2Comp
        '
        Me.celldataRowTemplate2Comp.Initialize("Comp")
        '
        'celldataRowTemplate2DoNotInvoice
        '
        Me.celldataRowTemplate2DoNotInvoice.Initialize("DoNotInvoice")
        '
        'celldataRowTemplate2EventPriceID
        '
        Me.celldataRowTemplate2EventPriceID.Initialize("EventPriceID")
        '
        'celldataRowTemplate2Amount
        '
        Me.celldataRowTemplate2Amount.FormatSpecifier = "c"
        Me.celldataRowTemplate2Amount.Initialize("Amount")
        '
        'celldataRowTemplate2Quantity
        '
        Me.celldataRowTemplate2Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate2OrgInd
        '
        Me.celldataRowTemplate2OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate2OrgName
        '
        Me.celldataRowTemplate2OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate2CC_NameOnCard
        '
        Me.celldataRowTemplate2CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'celldataRowTemplate2CC_BillingAddress
        '
        Me.celldataRowTemplate2CC_BillingAddress.Initialize("CC_BillingAddress")
        '
        'celldataRowTemplate2CC_City
        '
        Me.celldataRowTemplate2CC_City.Initialize("CC_City")
        '
        'celldataRowTemplate2CC_State
        '
        Me.celldataRowTemplate2CC_State.Initialize("CC_State")
        '
        'celldataRowTemplate2CC_Zip
        '
        Me.celldataRowTemplate2CC_Zip.Initialize("CC_Zip")
        '
        'celldataRowTemplate2CC_CardNumber
        '
        Me.celldataRowTemplate2CC_CardNumber.Initialize("CC_CardNumber")
        '
        'celldataRowTemplate2CC_SecurityCode
        '
        Me.celldataRowTemplate2CC_SecurityCode.Initialize("CC_SecurityCode")
        '
        'celldataRowTemplate2CC_MonthExpire
        '
        Me.celldataRowTemplate2CC_MonthExpire.Initialize("CC_MonthExpire")
        '
        'celldataRowTemplate2CC_YearExpire
        '
        Me.celldataRowTemplate2CC_YearExpire.Initialize("CC_YearExpire")
        '
        'celldataRowTemplate2CC_TypeOfCard
        '
        Me.celldataRowTemplate2CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'celldataRowTemplate2PaymentOption
        '
        Me.celldataRowTemplate2PaymentOption.Initialize("PaymentOption")
        '
        'celldataRowTemplate2PaymentTypeID
        '
        Me.celldataRowTemplate2PaymentTypeID.Initialize("PaymentTypeID")
        '
        'celldataRowTemplate2CheckNum
        '
        Me.celldataRowTemplate2CheckNum.Initialize("CheckNum")
        '
        'celldataRowTemplate2SurveyResponseID
        '
        Me.celldataRowTemplate2SurveyResponseID.Initialize("SurveyResponseID")
        '
        'celldataRowTemplate2Expr1
        '
        Me.celldataRowTemplate2Expr1.Initialize("Expr1")
        '
        'celldataRowTemplate2Expr2
        '
        Me.celldataRowTemplate2Expr2.Initialize("Expr2")
        '
        'celldataRowTemplate2Expr3
        '
        Me.celldataRowTemplate2Expr3.Initialize("Expr3")
        '
        'celldataRowTemplate2Expr4
        '
        Me.celldataRowTemplate2Expr4.Initialize("Expr4")
        '
        'celldataRowTemplate2ItemNum
        '
        Me.celldataRowTemplate2ItemNum.Initialize("ItemNum")
        '
        'celldataRowTemplate2UnitPrice
        '
        Me.celldataRowTemplate2UnitPrice.Initialize("UnitPrice")
        '
        'celldataRowTemplate2BasePrice
        '
        Me.celldataRowTemplate2BasePrice.Initialize("BasePrice")
        '
        'celldataRowTemplate2FlatFee
        '
        Me.celldataRowTemplate2FlatFee.Initialize("FlatFee")
        '
        'celldataRowTemplate2Descr
        '
        Me.celldataRowTemplate2Descr.Initialize("Descr")
        '
        'celldataRowTemplate2AttendeesForItem
        '
        Me.celldataRowTemplate2AttendeesForItem.Initialize("AttendeesForItem")
        '
        'celldataRowTemplate2Taxable
        '
        Me.celldataRowTemplate2Taxable.Initialize("Taxable")
        '
        'celldataRowTemplate2IsPublic
        '
        Me.celldataRowTemplate2IsPublic.Initialize("IsPublic")
        '
        'celldataRowTemplate2IsSponsorShip
        '
        Me.celldataRowTemplate2IsSponsorShip.Initialize("IsSponsorShip")
        '
        'celldataRowTemplate2MaxItemsAvail
        '
        Me.celldataRowTemplate2MaxItemsAvail.Initialize("MaxItemsAvail")
        '
        'celldataRowTemplate2Title
        '
        Me.celldataRowTemplate2Title.Initialize("Title")
        '
        'celldataRowTemplate2RefNo
        '
        Me.celldataRowTemplate2RefNo.Initialize("RefNo")
        '
        'celldataRowTemplate2SignUpDate
        '
        Me.celldataRowTemplate2SignUpDate.Initialize("SignUpDate")
        '
        'celldataRowTemplate2InvoiceNum
        '
        Me.celldataRowTemplate2InvoiceNum.Initialize("InvoiceNum")
        '
        'DsEventSignUps1
        '
        Me.DsEventSignUps1.DataSetName = "dsEventSignUps"
        Me.DsEventSignUps1.EnforceConstraints = False
        Me.DsEventSignUps1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEventSignUps1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventSignUpID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2LName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Phone)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Ext)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Email)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Address1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Address2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2City)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2State)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Zip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ZipExt)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Comments)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateCreated)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DateChanged)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ReminderType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Prefix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Suffix)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Attendees)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgProfileID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Paid)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Attended)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Comp)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2DoNotInvoice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventPriceID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Amount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Quantity)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgInd)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2OrgName)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_NameOnCard)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_BillingAddress)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_City)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_State)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_Zip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_CardNumber)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_SecurityCode)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_MonthExpire)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_YearExpire)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CC_TypeOfCard)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentOption)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentTypeID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CheckNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SurveyResponseID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Expr1)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Expr2)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Expr3)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Expr4)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ItemNum)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2UnitPrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2BasePrice)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2FlatFee)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Descr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AttendeesForItem)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Taxable)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2IsPublic)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2IsSponsorShip)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2MaxItemsAvail)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Title)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RefNo)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2SignUpDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2InvoiceNum)
        '
        'cellColumnManagerRow2EventSignUpID
        '
        Me.cellColumnManagerRow2EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow2EventID
        '
        Me.cellColumnManagerRow2EventID.Initialize("EventID")
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow2FName
        '
        Me.cellColumnManagerRow2FName.Initialize("FName")
        '
        'cellColumnManagerRow2LName
        '
        Me.cellColumnManagerRow2LName.Initialize("LName")
        '
        'cellColumnManagerRow2Phone
        '
        Me.cellColumnManagerRow2Phone.Initialize("Phone")
        '
        'cellColumnManagerRow2Ext
        '
        Me.cellColumnManagerRow2Ext.Initialize("Ext")
        '
        'cellColumnManagerRow2Email
        '
        Me.cellColumnManagerRow2Email.Initialize("Email")
        '
        'cellColumnManagerRow2Address1
        '
        Me.cellColumnManagerRow2Address1.Initialize("Address1")
        '
        'cellColumnManagerRow2Address2
        '
        Me.cellColumnManagerRow2Address2.Initialize("Address2")
        '
        'cellColumnManagerRow2City
        '
        Me.cellColumnManagerRow2City.Initialize("City")
        '
        'cellColumnManagerRow2State
        '
        Me.cellColumnManagerRow2State.Initialize("State")
        '
        'cellColumnManagerRow2Zip
        '
        Me.cellColumnManagerRow2Zip.Initialize("Zip")
        '
        'cellColumnManagerRow2ZipExt
        '
        Me.cellColumnManagerRow2ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow2Comments
        '
        Me.cellColumnManagerRow2Comments.Initialize("Comments")
        '
        'cellColumnManagerRow2DateCreated
        '
        Me.cellColumnManagerRow2DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow2DateChanged
        '
        Me.cellColumnManagerRow2DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow2ReminderType
        '
        Me.cellColumnManagerRow2ReminderType.Initialize("ReminderType")
        '
        'cellColumnManagerRow2Prefix
        '
        Me.cellColumnManagerRow2Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow2Suffix
        '
        Me.cellColumnManagerRow2Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow2Attendees
        '
        Me.cellColumnManagerRow2Attendees.Initialize("Attendees")
        '
        'cellColumnManagerRow2OrgProfileID
        '
        Me.cellColumnManagerRow2OrgProfileID.Initialize("OrgProfileID")
        '
        'cellColumnManagerRow2Paid
        '
        Me.cellColumnManagerRow2Paid.Initialize("Paid")
        '
        'cellColumnManagerRow2Attended
        '
        Me.cellColumnManagerRow2Attended.Initialize("Attended")
        '
        'cellColumnManagerRow2Comp
        '
        Me.cellColumnManagerRow2Comp.Initialize("Comp")
        '
        'cellColumnManagerRow2DoNotInvoice
        '
        Me.cellColumnManagerRow2DoNotInvoice.Initialize("DoNotInvoice")
        '
        'cellColumnManagerRow2EventPriceID
        '
        Me.cellColumnManagerRow2EventPriceID.Initialize("EventPriceID")
        '
        'cellColumnManagerRow2Amount
        '
        Me.cellColumnManagerRow2Amount.Initialize("Amount")
        '
        'cellColumnManagerRow2Quantity
        '
        Me.cellColumnManagerRow2Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow2OrgInd
        '
        Me.cellColumnManagerRow2OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow2OrgName
        '
        Me.cellColumnManagerRow2OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow2CC_NameOnCard
        '
        Me.cellColumnManagerRow2CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'cellColumnManagerRow2CC_BillingAddress
        '
        Me.cellColumnManagerRow2CC_BillingAddress.Initialize("CC_BillingAddress")
        '
        'cellColumnManagerRow2CC_City
        '
        Me.cellColumnManagerRow2CC_City.Initialize("CC_City")
        '
        'cellColumnManagerRow2CC_State
        '
        Me.cellColumnManagerRow2CC_State.Initialize("CC_State")
        '
        'cellColumnManagerRow2CC_Zip
        '
        Me.cellColumnManagerRow2CC_Zip.Initialize("CC_Zip")
        '
        'cellColumnManagerRow2CC_CardNumber
        '
        Me.cellColumnManagerRow2CC_CardNumber.Initialize("CC_CardNumber")
        '
        'cellColumnManagerRow2CC_SecurityCode
        '
        Me.cellColumnManagerRow2CC_SecurityCode.Initialize("CC_SecurityCode")
        '
        'cellColumnManagerRow2CC_MonthExpire
        '
        Me.cellColumnManagerRow2CC_MonthExpire.Initialize("CC_MonthExpire")
        '
        'cellColumnManagerRow2CC_YearExpire
        '
        Me.cellColumnManagerRow2CC_YearExpire.Initialize("CC_YearExpire")
        '
        'cellColumnManagerRow2CC_TypeOfCard
        '
        Me.cellColumnManagerRow2CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'cellColumnManagerRow2PaymentOption
        '
        Me.cellColumnManagerRow2PaymentOption.Initialize("PaymentOption")
        '
        'cellColumnManagerRow2PaymentTypeID
        '
        Me.cellColumnManagerRow2PaymentTypeID.Initialize("PaymentTypeID")
        '
        'cellColumnManagerRow2CheckNum
        '
        Me.cellColumnManagerRow2CheckNum.Initialize("CheckNum")
        '
        'cellColumnManagerRow2SurveyResponseID
        '
        Me.cellColumnManagerRow2SurveyResponseID.Initialize("SurveyResponseID")
        '
        'cellColumnManagerRow2Expr1
        '
        Me.cellColumnManagerRow2Expr1.Initialize("Expr1")
        '
        'cellColumnManagerRow2Expr2
        '
        Me.cellColumnManagerRow2Expr2.Initialize("Expr2")
        '
        'cellColumnManagerRow2Expr3
        '
        Me.cellColumnManagerRow2Expr3.Initialize("Expr3")
        '
        'cellColumnManagerRow2Expr4
        '
        Me.cellColumnManagerRow2Expr4.Initialize("Expr4")
        '
        'cellColumnManagerRow2ItemNum
        '
        Me.cellColumnManagerRow2ItemNum.Initialize("ItemNum")
        '
        'cellColumnManagerRow2UnitPrice
        '
        Me.cellColumnManagerRow2UnitPrice.Initialize("UnitPrice")
        '
        'cellColumnManagerRow2BasePrice
        '
        Me.cellColumnManagerRow2BasePrice.Initialize("BasePrice")
        '
        'cellColumnManagerRow2FlatFee
        '
        Me.cellColumnManagerRow2FlatFee.Initialize("FlatFee")
        '
        'cellColumnManagerRow2Descr
        '
        Me.cellColumnManagerRow2Descr.Initialize("Descr")
        '
        'cellColumnManagerRow2AttendeesForItem
        '
        Me.cellColumnManagerRow2AttendeesForItem.Initialize("AttendeesForItem")
        '
        'cellColumnManagerRow2Taxable
        '
        Me.cellColumnManagerRow2Taxable.Initialize("Taxable")
        '
        'cellColumnManagerRow2IsPublic
        '
        Me.cellColumnManagerRow2IsPublic.Initialize("IsPublic")
        '
        'cellColumnManagerRow2IsSponsorShip
        '
        Me.cellColumnManagerRow2IsSponsorShip.Initialize("IsSponsorShip")
        '
        'cellColumnManagerRow2MaxItemsAvail
        '
        Me.cellColumnManagerRow2MaxItemsAvail.Initialize("MaxItemsAvail")
        '
        'cellColumnManagerRow2Title
        '
        Me.cellColumnManagerRow2Title.Initialize("Title")
        '
        'cellColumnManagerRow2RefNo
        '
        Me.cellColumnManagerRow2RefNo.Initialize("RefNo")
        '
        'cellColumnManagerRow2SignUpDate
        '
        Me.cellColumnManagerRow2SignUpDate.Initialize("SignUpDate")
        '
        'cellColumnManagerRow2InvoiceNum
        '
        Me.cellColumnManagerRow2InvoiceNum.Initialize("InvoiceNum")
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgEventSignUpsHT)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(736, 333)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Event Sign Ups HT"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgEventSignUpsHT
        '
        Me.dgEventSignUpsHT.Columns.Add(Me.colDescr1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colUnitPrice1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colBasePrice1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colFlatFee1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colEventSignUpID3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colEventID3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colProfileID3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colFName3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colLName3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colPhone3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colExt1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colEmail3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colAddress13)
        Me.dgEventSignUpsHT.Columns.Add(Me.colAddress23)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCity3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colState3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colZip3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colZipExt3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colComments1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colDateCreated3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colDateChanged3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colPrefix3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colSuffix3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colAttendees1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colPaid1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colEventPriceID1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colAmount1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colQuantity1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colOrgInd1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colOrgName3)
        Me.dgEventSignUpsHT.Columns.Add(Me.colPaymentType)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_NameOnCard1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_BillingAddress1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_City1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_State1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_Zip1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_CardNumber1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_SecurityCode1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_MonthExpire1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_YearExpire1)
        Me.dgEventSignUpsHT.Columns.Add(Me.colCC_TypeOfCard1)
        Me.dgEventSignUpsHT.DataMember = "EventSignUpsHT"
        Me.dgEventSignUpsHT.DataRowTemplate = Me.dataRowTemplate3
        Me.dgEventSignUpsHT.DataSource = Me.DsEventSignUpsHT1
        Me.dgEventSignUpsHT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgEventSignUpsHT.FixedHeaderRows.Add(Me.GroupByRow3)
        Me.dgEventSignUpsHT.FixedHeaderRows.Add(Me.ColumnManagerRow3)
        Me.dgEventSignUpsHT.Location = New System.Drawing.Point(0, 0)
        Me.dgEventSignUpsHT.Name = "dgEventSignUpsHT"
        Me.dgEventSignUpsHT.ReadOnly = True
        Me.dgEventSignUpsHT.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.dgEventSignUpsHT.Size = New System.Drawing.Size(736, 333)
        Me.dgEventSignUpsHT.TabIndex = 0
        '
        'colDescr1
        '
        Me.colDescr1.Title = "Descr"
        Me.colDescr1.VisibleIndex = 0
        Me.colDescr1.Initialize("Descr")
        '
        'colUnitPrice1
        '
        Me.colUnitPrice1.Title = "UnitPrice"
        Me.colUnitPrice1.VisibleIndex = 1
        Me.colUnitPrice1.Initialize("UnitPrice")
        '
        'colBasePrice1
        '
        Me.colBasePrice1.Title = "BasePrice"
        Me.colBasePrice1.VisibleIndex = 2
        Me.colBasePrice1.Initialize("BasePrice")
        '
        'colFlatFee1
        '
        Me.colFlatFee1.Title = "FlatFee"
        Me.colFlatFee1.VisibleIndex = 3
        Me.colFlatFee1.Initialize("FlatFee")
        '
        'colEventSignUpID3
        '
        Me.colEventSignUpID3.Title = "EventSignUpID"
        Me.colEventSignUpID3.VisibleIndex = 4
        Me.colEventSignUpID3.Initialize("EventSignUpID")
        '
        'colEventID3
        '
        Me.colEventID3.Title = "EventID"
        Me.colEventID3.VisibleIndex = 5
        Me.colEventID3.Initialize("EventID")
        '
        'colProfileID3
        '
        Me.colProfileID3.Title = "ProfileID"
        Me.colProfileID3.VisibleIndex = 6
        Me.colProfileID3.Initialize("ProfileID")
        '
        'colFName3
        '
        Me.colFName3.Title = "FName"
        Me.colFName3.VisibleIndex = 7
        Me.colFName3.Initialize("FName")
        '
        'colLName3
        '
        Me.colLName3.Title = "LName"
        Me.colLName3.VisibleIndex = 8
        Me.colLName3.Initialize("LName")
        '
        'colPhone3
        '
        Me.colPhone3.Title = "Phone"
        Me.colPhone3.VisibleIndex = 9
        Me.colPhone3.Initialize("Phone")
        '
        'colExt1
        '
        Me.colExt1.Title = "Ext"
        Me.colExt1.VisibleIndex = 10
        Me.colExt1.Initialize("Ext")
        '
        'colEmail3
        '
        Me.colEmail3.Title = "Email"
        Me.colEmail3.VisibleIndex = 11
        Me.colEmail3.Initialize("Email")
        '
        'colAddress13
        '
        Me.colAddress13.Title = "Address1"
        Me.colAddress13.VisibleIndex = 12
        Me.colAddress13.Initialize("Address1")
        '
        'colAddress23
        '
        Me.colAddress23.Title = "Address2"
        Me.colAddress23.VisibleIndex = 13
        Me.colAddress23.Initialize("Address2")
        '
        'colCity3
        '
        Me.colCity3.Title = "City"
        Me.colCity3.VisibleIndex = 14
        Me.colCity3.Initialize("City")
        '
        'colState3
        '
        Me.colState3.Title = "State/Prov"
        Me.colState3.VisibleIndex = 15
        Me.colState3.Initialize("State")
        '
        'colZip3
        '
        Me.colZip3.Title = "Zip/Postal Code"
        Me.colZip3.VisibleIndex = 16
        Me.colZip3.Width = 122
        Me.colZip3.Initialize("Zip")
        '
        'colZipExt3
        '
        Me.colZipExt3.Title = "ZipExt"
        Me.colZipExt3.VisibleIndex = 17
        Me.colZipExt3.Initialize("ZipExt")
        '
        'colComments1
        '
        Me.colComments1.Title = "Comments"
        Me.colComments1.VisibleIndex = 18
        Me.colComments1.Initialize("Comments")
        '
        'colDateCreated3
        '
        Me.colDateCreated3.Title = "DateCreated"
        Me.colDateCreated3.VisibleIndex = 19
        Me.colDateCreated3.Initialize("DateCreated")
        '
        'colDateChanged3
        '
        Me.colDateChanged3.Title = "DateChanged"
        Me.colDateChanged3.VisibleIndex = 20
        Me.colDateChanged3.Initialize("DateChanged")
        '
        'colPrefix3
        '
        Me.colPrefix3.Title = "Prefix"
        Me.colPrefix3.VisibleIndex = 21
        Me.colPrefix3.Initialize("Prefix")
        '
        'colSuffix3
        '
        Me.colSuffix3.Title = "Suffix"
        Me.colSuffix3.VisibleIndex = 22
        Me.colSuffix3.Initialize("Suffix")
        '
        'colAttendees1
        '
        Me.colAttendees1.Title = "Attendees"
        Me.colAttendees1.VisibleIndex = 23
        Me.colAttendees1.Initialize("Attendees")
        '
        'colPaid1
        '
        Me.colPaid1.Title = "Paid"
        Me.colPaid1.VisibleIndex = 24
        Me.colPaid1.Initialize("Paid")
        '
        'colEventPriceID1
        '
        Me.colEventPriceID1.Title = "EventPriceID"
        Me.colEventPriceID1.VisibleIndex = 25
        Me.colEventPriceID1.Initialize("EventPriceID")
        '
        'colAmount1
        '
        Me.colAmount1.Title = "Amount"
        Me.colAmount1.VisibleIndex = 26
        Me.colAmount1.Initialize("Amount")
        '
        'colQuantity1
        '
        Me.colQuantity1.Title = "Quantity"
        Me.colQuantity1.VisibleIndex = 27
        Me.colQuantity1.Initialize("Quantity")
        '
        'colOrgInd1
        '
        Me.colOrgInd1.Title = "OrgInd"
        Me.colOrgInd1.VisibleIndex = 28
        Me.colOrgInd1.Initialize("OrgInd")
        '
        'colOrgName3
        '
        Me.colOrgName3.Title = "OrgName"
        Me.colOrgName3.VisibleIndex = 29
        Me.colOrgName3.Initialize("OrgName")
        '
        'colPaymentType
        '
        Me.colPaymentType.Title = "PaymentType"
        Me.colPaymentType.VisibleIndex = 30
        Me.colPaymentType.Initialize("PaymentType")
        '
        'colCC_NameOnCard1
        '
        Me.colCC_NameOnCard1.Title = "CC_NameOnCard"
        Me.colCC_NameOnCard1.VisibleIndex = 31
        Me.colCC_NameOnCard1.Initialize("CC_NameOnCard")
        '
        'colCC_BillingAddress1
        '
        Me.colCC_BillingAddress1.Title = "CC_BillingAddress"
        Me.colCC_BillingAddress1.VisibleIndex = 32
        Me.colCC_BillingAddress1.Initialize("CC_BillingAddress")
        '
        'colCC_City1
        '
        Me.colCC_City1.Title = "CC_City"
        Me.colCC_City1.VisibleIndex = 33
        Me.colCC_City1.Initialize("CC_City")
        '
        'colCC_State1
        '
        Me.colCC_State1.Title = "CC_State"
        Me.colCC_State1.VisibleIndex = 34
        Me.colCC_State1.Initialize("CC_State")
        '
        'colCC_Zip1
        '
        Me.colCC_Zip1.Title = "CC_Zip"
        Me.colCC_Zip1.VisibleIndex = 35
        Me.colCC_Zip1.Initialize("CC_Zip")
        '
        'colCC_CardNumber1
        '
        Me.colCC_CardNumber1.Title = "CC_CardNumber"
        Me.colCC_CardNumber1.VisibleIndex = 36
        Me.colCC_CardNumber1.Initialize("CC_CardNumber")
        '
        'colCC_SecurityCode1
        '
        Me.colCC_SecurityCode1.Title = "CC_SecurityCode"
        Me.colCC_SecurityCode1.VisibleIndex = 37
        Me.colCC_SecurityCode1.Initialize("CC_SecurityCode")
        '
        'colCC_MonthExpire1
        '
        Me.colCC_MonthExpire1.Title = "CC_MonthExpire"
        Me.colCC_MonthExpire1.VisibleIndex = 38
        Me.colCC_MonthExpire1.Initialize("CC_MonthExpire")
        '
        'colCC_YearExpire1
        '
        Me.colCC_YearExpire1.Title = "CC_YearExpire"
        Me.colCC_YearExpire1.VisibleIndex = 39
        Me.colCC_YearExpire1.Initialize("CC_YearExpire")
        '
        'colCC_TypeOfCard1
        '
        Me.colCC_TypeOfCard1.Title = "CC_TypeOfCard"
        Me.colCC_TypeOfCard1.VisibleIndex = 40
        Me.colCC_TypeOfCard1.Initialize("CC_TypeOfCard")
        '
        'dataRowTemplate3
        '
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Descr)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3UnitPrice)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3BasePrice)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3FlatFee)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3EventSignUpID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3EventID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ProfileID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3FName)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3LName)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Phone)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Ext)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Email)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Address1)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Address2)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3City)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3State)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Zip)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3ZipExt)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Comments)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3DateCreated)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3DateChanged)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Prefix)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Suffix)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Attendees)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Paid)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3EventPriceID)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Amount)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3Quantity)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3OrgInd)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3OrgName)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3PaymentType)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_NameOnCard)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_BillingAddress)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_City)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_State)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_Zip)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_CardNumber)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_SecurityCode)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_MonthExpire)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_YearExpire)
        Me.dataRowTemplate3.Cells.Add(Me.celldataRowTemplate3CC_TypeOfCard)
        '
        'celldataRowTemplate3Descr
        '
        Me.celldataRowTemplate3Descr.Initialize("Descr")
        '
        'celldataRowTemplate3UnitPrice
        '
        Me.celldataRowTemplate3UnitPrice.Initialize("UnitPrice")
        '
        'celldataRowTemplate3BasePrice
        '
        Me.celldataRowTemplate3BasePrice.Initialize("BasePrice")
        '
        'celldataRowTemplate3FlatFee
        '
        Me.celldataRowTemplate3FlatFee.Initialize("FlatFee")
        '
        'celldataRowTemplate3EventSignUpID
        '
        Me.celldataRowTemplate3EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate3EventID
        '
        Me.celldataRowTemplate3EventID.Initialize("EventID")
        '
        'celldataRowTemplate3ProfileID
        '
        Me.celldataRowTemplate3ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate3FName
        '
        Me.celldataRowTemplate3FName.Initialize("FName")
        '
        'celldataRowTemplate3LName
        '
        Me.celldataRowTemplate3LName.Initialize("LName")
        '
        'celldataRowTemplate3Phone
        '
        Me.celldataRowTemplate3Phone.Initialize("Phone")
        '
        'celldataRowTemplate3Ext
        '
        Me.celldataRowTemplate3Ext.Initialize("Ext")
        '
        'celldataRowTemplate3Email
        '
        Me.celldataRowTemplate3Email.Initialize("Email")
        '
        'celldataRowTemplate3Address1
        '
        Me.celldataRowTemplate3Address1.Initialize("Address1")
        '
        'celldataRowTemplate3Address2
        '
        Me.celldataRowTemplate3Address2.Initialize("Address2")
        '
        'celldataRowTemplate3City
        '
        Me.celldataRowTemplate3City.Initialize("City")
        '
        'celldataRowTemplate3State
        '
        Me.celldataRowTemplate3State.Initialize("State")
        '
        'celldataRowTemplate3Zip
        '
        Me.celldataRowTemplate3Zip.Initialize("Zip")
        '
        'celldataRowTemplate3ZipExt
        '
        Me.celldataRowTemplate3ZipExt.Initialize("ZipExt")
        '
        'celldataRowTemplate3Comments
        '
        Me.celldataRowTemplate3Comments.Initialize("Comments")
        '
        'celldataRowTemplate3DateCreated
        '
        Me.celldataRowTemplate3DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate3DateChanged
        '
        Me.celldataRowTemplate3DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate3Prefix
        '
        Me.celldataRowTemplate3Prefix.Initialize("Prefix")
        '
        'celldataRowTemplate3Suffix
        '
        Me.celldataRowTemplate3Suffix.Initialize("Suffix")
        '
        'celldataRowTemplate3Attendees
        '
        Me.celldataRowTemplate3Attendees.Initialize("Attendees")
        '
        'celldataRowTemplate3Paid
        '
        Me.celldataRowTemplate3Paid.Initialize("Paid")
        '
        'celldataRowTemplate3EventPriceID
        '
        Me.celldataRowTemplate3EventPriceID.Initialize("EventPriceID")
        '
        'celldataRowTemplate3Amount
        '
        Me.celldataRowTemplate3Amount.FormatSpecifier = "c"
        Me.celldataRowTemplate3Amount.Initialize("Amount")
        '
        'celldataRowTemplate3Quantity
        '
        Me.celldataRowTemplate3Quantity.Initialize("Quantity")
        '
        'celldataRowTemplate3OrgInd
        '
        Me.celldataRowTemplate3OrgInd.Initialize("OrgInd")
        '
        'celldataRowTemplate3OrgName
        '
        Me.celldataRowTemplate3OrgName.Initialize("OrgName")
        '
        'celldataRowTemplate3PaymentType
        '
        Me.celldataRowTemplate3PaymentType.Initialize("PaymentType")
        '
        'celldataRowTemplate3CC_NameOnCard
        '
        Me.celldataRowTemplate3CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'celldataRowTemplate3CC_BillingAddress
        '
        Me.celldataRowTemplate3CC_BillingAddress.Initialize("CC_BillingAddress")
        '
        'celldataRowTemplate3CC_City
        '
        Me.celldataRowTemplate3CC_City.Initialize("CC_City")
        '
        'celldataRowTemplate3CC_State
        '
        Me.celldataRowTemplate3CC_State.Initialize("CC_State")
        '
        'celldataRowTemplate3CC_Zip
        '
        Me.celldataRowTemplate3CC_Zip.Initialize("CC_Zip")
        '
        'celldataRowTemplate3CC_CardNumber
        '
        Me.celldataRowTemplate3CC_CardNumber.Initialize("CC_CardNumber")
        '
        'celldataRowTemplate3CC_SecurityCode
        '
        Me.celldataRowTemplate3CC_SecurityCode.Initialize("CC_SecurityCode")
        '
        'celldataRowTemplate3CC_MonthExpire
        '
        Me.celldataRowTemplate3CC_MonthExpire.Initialize("CC_MonthExpire")
        '
        'celldataRowTemplate3CC_YearExpire
        '
        Me.celldataRowTemplate3CC_YearExpire.Initialize("CC_YearExpire")
        '
        'celldataRowTemplate3CC_TypeOfCard
        '
        Me.celldataRowTemplate3CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'DsEventSignUpsHT1
        '
        Me.DsEventSignUpsHT1.DataSetName = "dsEventSignUpsHT"
        Me.DsEventSignUpsHT1.EnforceConstraints = False
        Me.DsEventSignUpsHT1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsEventSignUpsHT1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow3
        '
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Descr)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3UnitPrice)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3BasePrice)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FlatFee)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventSignUpID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ProfileID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3FName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3LName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Phone)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Ext)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Email)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Address1)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Address2)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3City)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3State)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Zip)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3ZipExt)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Comments)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateCreated)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3DateChanged)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Prefix)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Suffix)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Attendees)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Paid)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3EventPriceID)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Amount)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3Quantity)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3OrgInd)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3OrgName)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3PaymentType)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_NameOnCard)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_BillingAddress)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_City)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_State)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_Zip)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_CardNumber)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_SecurityCode)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_MonthExpire)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_YearExpire)
        Me.ColumnManagerRow3.Cells.Add(Me.cellColumnManagerRow3CC_TypeOfCard)
        '
        'cellColumnManagerRow3Descr
        '
        Me.cellColumnManagerRow3Descr.Initialize("Descr")
        '
        'cellColumnManagerRow3UnitPrice
        '
        Me.cellColumnManagerRow3UnitPrice.Initialize("UnitPrice")
        '
        'cellColumnManagerRow3BasePrice
        '
        Me.cellColumnManagerRow3BasePrice.Initialize("BasePrice")
        '
        'cellColumnManagerRow3FlatFee
        '
        Me.cellColumnManagerRow3FlatFee.Initialize("FlatFee")
        '
        'cellColumnManagerRow3EventSignUpID
        '
        Me.cellColumnManagerRow3EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow3EventID
        '
        Me.cellColumnManagerRow3EventID.Initialize("EventID")
        '
        'cellColumnManagerRow3ProfileID
        '
        Me.cellColumnManagerRow3ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow3FName
        '
        Me.cellColumnManagerRow3FName.Initialize("FName")
        '
        'cellColumnManagerRow3LName
        '
        Me.cellColumnManagerRow3LName.Initialize("LName")
        '
        'cellColumnManagerRow3Phone
        '
        Me.cellColumnManagerRow3Phone.Initialize("Phone")
        '
        'cellColumnManagerRow3Ext
        '
        Me.cellColumnManagerRow3Ext.Initialize("Ext")
        '
        'cellColumnManagerRow3Email
        '
        Me.cellColumnManagerRow3Email.Initialize("Email")
        '
        'cellColumnManagerRow3Address1
        '
        Me.cellColumnManagerRow3Address1.Initialize("Address1")
        '
        'cellColumnManagerRow3Address2
        '
        Me.cellColumnManagerRow3Address2.Initialize("Address2")
        '
        'cellColumnManagerRow3City
        '
        Me.cellColumnManagerRow3City.Initialize("City")
        '
        'cellColumnManagerRow3State
        '
        Me.cellColumnManagerRow3State.Initialize("State")
        '
        'cellColumnManagerRow3Zip
        '
        Me.cellColumnManagerRow3Zip.Initialize("Zip")
        '
        'cellColumnManagerRow3ZipExt
        '
        Me.cellColumnManagerRow3ZipExt.Initialize("ZipExt")
        '
        'cellColumnManagerRow3Comments
        '
        Me.cellColumnManagerRow3Comments.Initialize("Comments")
        '
        'cellColumnManagerRow3DateCreated
        '
        Me.cellColumnManagerRow3DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow3DateChanged
        '
        Me.cellColumnManagerRow3DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow3Prefix
        '
        Me.cellColumnManagerRow3Prefix.Initialize("Prefix")
        '
        'cellColumnManagerRow3Suffix
        '
        Me.cellColumnManagerRow3Suffix.Initialize("Suffix")
        '
        'cellColumnManagerRow3Attendees
        '
        Me.cellColumnManagerRow3Attendees.Initialize("Attendees")
        '
        'cellColumnManagerRow3Paid
        '
        Me.cellColumnManagerRow3Paid.Initialize("Paid")
        '
        'cellColumnManagerRow3EventPriceID
        '
        Me.cellColumnManagerRow3EventPriceID.Initialize("EventPriceID")
        '
        'cellColumnManagerRow3Amount
        '
        Me.cellColumnManagerRow3Amount.Initialize("Amount")
        '
        'cellColumnManagerRow3Quantity
        '
        Me.cellColumnManagerRow3Quantity.Initialize("Quantity")
        '
        'cellColumnManagerRow3OrgInd
        '
        Me.cellColumnManagerRow3OrgInd.Initialize("OrgInd")
        '
        'cellColumnManagerRow3OrgName
        '
        Me.cellColumnManagerRow3OrgName.Initialize("OrgName")
        '
        'cellColumnManagerRow3PaymentType
        '
        Me.cellColumnManagerRow3PaymentType.Initialize("PaymentType")
        '
        'cellColumnManagerRow3CC_NameOnCard
        '
        Me.cellColumnManagerRow3CC_NameOnCard.Initialize("CC_NameOnCard")
        '
        'cellColumnManagerRow3CC_BillingAddress
        '
        Me.cellColumnManagerRow3CC_BillingAddress.Initialize("CC_BillingAddress")
        '
        'cellColumnManagerRow3CC_City
        '
        Me.cellColumnManagerRow3CC_City.Initialize("CC_City")
        '
        'cellColumnManagerRow3CC_State
        '
        Me.cellColumnManagerRow3CC_State.Initialize("CC_State")
        '
        'cellColumnManagerRow3CC_Zip
        '
        Me.cellColumnManagerRow3CC_Zip.Initialize("CC_Zip")
        '
        'cellColumnManagerRow3CC_CardNumber
        '
        Me.cellColumnManagerRow3CC_CardNumber.Initialize("CC_CardNumber")
        '
        'cellColumnManagerRow3CC_SecurityCode
        '
        Me.cellColumnManagerRow3CC_SecurityCode.Initialize("CC_SecurityCode")
        '
        'cellColumnManagerRow3CC_MonthExpire
        '
        Me.cellColumnManagerRow3CC_MonthExpire.Initialize("CC_MonthExpire")
        '
        'cellColumnManagerRow3CC_YearExpire
        '
        Me.cellColumnManagerRow3CC_YearExpire.Initialize("CC_YearExpire")
        '
        'cellColumnManagerRow3CC_TypeOfCard
        '
        Me.cellColumnManagerRow3CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgOnlinePaymentsHT)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(736, 333)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Online Payment HT"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgOnlinePaymentsHT
        '
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colASF)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colID)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colInvoiceNumber)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colInvoiceLineItemID)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colProfileID4)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colPaymentDate)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colAmount2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colNotes2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colDateCreated4)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colDateChanged4)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colChangedBy2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_CreditCardNum)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_ValidThrough)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_NameOncard2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingAddress11)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingAddress2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingCity)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingState)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingZip)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_BillingZipExt)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_PIN)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_PhoneNum)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colCC_TypeOfCard2)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colAmountDue)
        Me.dgOnlinePaymentsHT.Columns.Add(Me.colRevenueItem)
        Me.dgOnlinePaymentsHT.DataMember = "PaymentsHT"
        Me.dgOnlinePaymentsHT.DataRowTemplate = Me.dataRowTemplate4
        Me.dgOnlinePaymentsHT.DataSource = Me.DsPaymentsHT1
        Me.dgOnlinePaymentsHT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOnlinePaymentsHT.FixedHeaderRows.Add(Me.GroupByRow4)
        Me.dgOnlinePaymentsHT.FixedHeaderRows.Add(Me.ColumnManagerRow4)
        Me.dgOnlinePaymentsHT.Location = New System.Drawing.Point(0, 0)
        Me.dgOnlinePaymentsHT.Name = "dgOnlinePaymentsHT"
        Me.dgOnlinePaymentsHT.ReadOnly = True
        Me.dgOnlinePaymentsHT.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.dgOnlinePaymentsHT.Size = New System.Drawing.Size(736, 333)
        Me.dgOnlinePaymentsHT.TabIndex = 0
        '
        'colASF
        '
        Me.colASF.Title = "ASF"
        Me.colASF.VisibleIndex = 0
        Me.colASF.Initialize("ASF")
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 1
        Me.colID.Initialize("ID")
        '
        'colInvoiceNumber
        '
        Me.colInvoiceNumber.Title = "InvoiceNumber"
        Me.colInvoiceNumber.VisibleIndex = 2
        Me.colInvoiceNumber.Width = 142
        Me.colInvoiceNumber.Initialize("InvoiceNumber")
        '
        'colInvoiceLineItemID
        '
        Me.colInvoiceLineItemID.Title = "InvoiceLineItemID"
        Me.colInvoiceLineItemID.VisibleIndex = 3
        Me.colInvoiceLineItemID.Width = 139
        Me.colInvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'colProfileID4
        '
        Me.colProfileID4.Title = "ProfileID"
        Me.colProfileID4.VisibleIndex = 4
        Me.colProfileID4.Initialize("ProfileID")
        '
        'colPaymentDate
        '
        Me.colPaymentDate.Title = "PaymentDate"
        Me.colPaymentDate.VisibleIndex = 5
        Me.colPaymentDate.Initialize("PaymentDate")
        '
        'colAmount2
        '
        Me.colAmount2.Title = "Amount"
        Me.colAmount2.VisibleIndex = 6
        Me.colAmount2.Initialize("Amount")
        '
        'colNotes2
        '
        Me.colNotes2.Title = "Notes"
        Me.colNotes2.VisibleIndex = 7
        Me.colNotes2.Initialize("Notes")
        '
        'colDateCreated4
        '
        Me.colDateCreated4.Title = "DateCreated"
        Me.colDateCreated4.VisibleIndex = 8
        Me.colDateCreated4.Initialize("DateCreated")
        '
        'colDateChanged4
        '
        Me.colDateChanged4.Title = "DateChanged"
        Me.colDateChanged4.VisibleIndex = 9
        Me.colDateChanged4.Initialize("DateChanged")
        '
        'colChangedBy2
        '
        Me.colChangedBy2.Title = "ChangedBy"
        Me.colChangedBy2.VisibleIndex = 10
        Me.colChangedBy2.Initialize("ChangedBy")
        '
        'colCC_CreditCardNum
        '
        Me.colCC_CreditCardNum.Title = "CC_CreditCardNum"
        Me.colCC_CreditCardNum.VisibleIndex = 11
        Me.colCC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'colCC_ValidThrough
        '
        Me.colCC_ValidThrough.Title = "CC_ValidThrough"
        Me.colCC_ValidThrough.VisibleIndex = 12
        Me.colCC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'colCC_NameOncard2
        '
        Me.colCC_NameOncard2.Title = "CC_NameOncard"
        Me.colCC_NameOncard2.VisibleIndex = 13
        Me.colCC_NameOncard2.Initialize("CC_NameOncard")
        '
        'colCC_BillingAddress11
        '
        Me.colCC_BillingAddress11.Title = "CC_BillingAddress1"
        Me.colCC_BillingAddress11.VisibleIndex = 14
        Me.colCC_BillingAddress11.Initialize("CC_BillingAddress1")
        '
        'colCC_BillingAddress2
        '
        Me.colCC_BillingAddress2.Title = "CC_BillingAddress2"
        Me.colCC_BillingAddress2.VisibleIndex = 15
        Me.colCC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'colCC_BillingCity
        '
        Me.colCC_BillingCity.Title = "CC_BillingCity"
        Me.colCC_BillingCity.VisibleIndex = 16
        Me.colCC_BillingCity.Initialize("CC_BillingCity")
        '
        'colCC_BillingState
        '
        Me.colCC_BillingState.Title = "CC_BillingState"
        Me.colCC_BillingState.VisibleIndex = 17
        Me.colCC_BillingState.Initialize("CC_BillingState")
        '
        'colCC_BillingZip
        '
        Me.colCC_BillingZip.Title = "CC_BillingZip"
        Me.colCC_BillingZip.VisibleIndex = 18
        Me.colCC_BillingZip.Initialize("CC_BillingZip")
        '
        'colCC_BillingZipExt
        '
        Me.colCC_BillingZipExt.Title = "CC_BillingZipExt"
        Me.colCC_BillingZipExt.VisibleIndex = 19
        Me.colCC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'colCC_PIN
        '
        Me.colCC_PIN.Title = "CC_PIN"
        Me.colCC_PIN.VisibleIndex = 20
        Me.colCC_PIN.Initialize("CC_PIN")
        '
        'colCC_PhoneNum
        '
        Me.colCC_PhoneNum.Title = "CC_PhoneNum"
        Me.colCC_PhoneNum.VisibleIndex = 21
        Me.colCC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'colCC_TypeOfCard2
        '
        Me.colCC_TypeOfCard2.Title = "CC_TypeOfCard"
        Me.colCC_TypeOfCard2.VisibleIndex = 22
        Me.colCC_TypeOfCard2.Initialize("CC_TypeOfCard")
        '
        'colAmountDue
        '
        Me.colAmountDue.Title = "AmountDue"
        Me.colAmountDue.VisibleIndex = 23
        Me.colAmountDue.Initialize("AmountDue")
        '
        'colRevenueItem
        '
        Me.colRevenueItem.Title = "RevenueItem"
        Me.colRevenueItem.VisibleIndex = 24
        Me.colRevenueItem.Initialize("RevenueItem")
        '
        'dataRowTemplate4
        '
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ASF)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4InvoiceNumber)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4InvoiceLineItemID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ProfileID)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4PaymentDate)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Amount)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4Notes)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateCreated)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4DateChanged)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4ChangedBy)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_CreditCardNum)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_ValidThrough)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_NameOncard)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingAddress1)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingAddress2)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingCity)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingState)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingZip)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_BillingZipExt)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_PIN)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_PhoneNum)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4CC_TypeOfCard)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4AmountDue)
        Me.dataRowTemplate4.Cells.Add(Me.celldataRowTemplate4RevenueItem)
        '
        'celldataRowTemplate4ASF
        '
        Me.celldataRowTemplate4ASF.Initialize("ASF")
        '
        'celldataRowTemplate4ID
        '
        Me.celldataRowTemplate4ID.Initialize("ID")
        '
        'celldataRowTemplate4InvoiceNumber
        '
        Me.celldataRowTemplate4InvoiceNumber.Initialize("InvoiceNumber")
        '
        'celldataRowTemplate4InvoiceLineItemID
        '
        Me.celldataRowTemplate4InvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'celldataRowTemplate4ProfileID
        '
        Me.celldataRowTemplate4ProfileID.Initialize("ProfileID")
        '
        'celldataRowTemplate4PaymentDate
        '
        Me.celldataRowTemplate4PaymentDate.Initialize("PaymentDate")
        '
        'celldataRowTemplate4Amount
        '
        Me.celldataRowTemplate4Amount.Initialize("Amount")
        '
        'celldataRowTemplate4Notes
        '
        Me.celldataRowTemplate4Notes.Initialize("Notes")
        '
        'celldataRowTemplate4DateCreated
        '
        Me.celldataRowTemplate4DateCreated.Initialize("DateCreated")
        '
        'celldataRowTemplate4DateChanged
        '
        Me.celldataRowTemplate4DateChanged.Initialize("DateChanged")
        '
        'celldataRowTemplate4ChangedBy
        '
        Me.celldataRowTemplate4ChangedBy.Initialize("ChangedBy")
        '
        'celldataRowTemplate4CC_CreditCardNum
        '
        Me.celldataRowTemplate4CC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'celldataRowTemplate4CC_ValidThrough
        '
        Me.celldataRowTemplate4CC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'celldataRowTemplate4CC_NameOncard
        '
        Me.celldataRowTemplate4CC_NameOncard.Initialize("CC_NameOncard")
        '
        'celldataRowTemplate4CC_BillingAddress1
        '
        Me.celldataRowTemplate4CC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'celldataRowTemplate4CC_BillingAddress2
        '
        Me.celldataRowTemplate4CC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'celldataRowTemplate4CC_BillingCity
        '
        Me.celldataRowTemplate4CC_BillingCity.Initialize("CC_BillingCity")
        '
        'celldataRowTemplate4CC_BillingState
        '
        Me.celldataRowTemplate4CC_BillingState.Initialize("CC_BillingState")
        '
        'celldataRowTemplate4CC_BillingZip
        '
        Me.celldataRowTemplate4CC_BillingZip.Initialize("CC_BillingZip")
        '
        'celldataRowTemplate4CC_BillingZipExt
        '
        Me.celldataRowTemplate4CC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'celldataRowTemplate4CC_PIN
        '
        Me.celldataRowTemplate4CC_PIN.Initialize("CC_PIN")
        '
        'celldataRowTemplate4CC_PhoneNum
        '
        Me.celldataRowTemplate4CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'celldataRowTemplate4CC_TypeOfCard
        '
        Me.celldataRowTemplate4CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'celldataRowTemplate4AmountDue
        '
        Me.celldataRowTemplate4AmountDue.Initialize("AmountDue")
        '
        'celldataRowTemplate4RevenueItem
        '
        Me.celldataRowTemplate4RevenueItem.Initialize("RevenueItem")
        '
        'DsPaymentsHT1
        '
        Me.DsPaymentsHT1.DataSetName = "dsPaymentsHT"
        Me.DsPaymentsHT1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsPaymentsHT1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow4
        '
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ASF)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4InvoiceNumber)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4InvoiceLineItemID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ProfileID)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4PaymentDate)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Amount)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4Notes)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateCreated)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4DateChanged)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4ChangedBy)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_CreditCardNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_ValidThrough)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_NameOncard)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingAddress1)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingAddress2)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingCity)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingState)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingZip)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_BillingZipExt)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_PIN)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_PhoneNum)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4CC_TypeOfCard)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4AmountDue)
        Me.ColumnManagerRow4.Cells.Add(Me.cellColumnManagerRow4RevenueItem)
        '
        'cellColumnManagerRow4ASF
        '
        Me.cellColumnManagerRow4ASF.Initialize("ASF")
        '
        'cellColumnManagerRow4ID
        '
        Me.cellColumnManagerRow4ID.Initialize("ID")
        '
        'cellColumnManagerRow4InvoiceNumber
        '
        Me.cellColumnManagerRow4InvoiceNumber.Initialize("InvoiceNumber")
        '
        'cellColumnManagerRow4InvoiceLineItemID
        '
        Me.cellColumnManagerRow4InvoiceLineItemID.Initialize("InvoiceLineItemID")
        '
        'cellColumnManagerRow4ProfileID
        '
        Me.cellColumnManagerRow4ProfileID.Initialize("ProfileID")
        '
        'cellColumnManagerRow4PaymentDate
        '
        Me.cellColumnManagerRow4PaymentDate.Initialize("PaymentDate")
        '
        'cellColumnManagerRow4Amount
        '
        Me.cellColumnManagerRow4Amount.Initialize("Amount")
        '
        'cellColumnManagerRow4Notes
        '
        Me.cellColumnManagerRow4Notes.Initialize("Notes")
        '
        'cellColumnManagerRow4DateCreated
        '
        Me.cellColumnManagerRow4DateCreated.Initialize("DateCreated")
        '
        'cellColumnManagerRow4DateChanged
        '
        Me.cellColumnManagerRow4DateChanged.Initialize("DateChanged")
        '
        'cellColumnManagerRow4ChangedBy
        '
        Me.cellColumnManagerRow4ChangedBy.Initialize("ChangedBy")
        '
        'cellColumnManagerRow4CC_CreditCardNum
        '
        Me.cellColumnManagerRow4CC_CreditCardNum.Initialize("CC_CreditCardNum")
        '
        'cellColumnManagerRow4CC_ValidThrough
        '
        Me.cellColumnManagerRow4CC_ValidThrough.Initialize("CC_ValidThrough")
        '
        'cellColumnManagerRow4CC_NameOncard
        '
        Me.cellColumnManagerRow4CC_NameOncard.Initialize("CC_NameOncard")
        '
        'cellColumnManagerRow4CC_BillingAddress1
        '
        Me.cellColumnManagerRow4CC_BillingAddress1.Initialize("CC_BillingAddress1")
        '
        'cellColumnManagerRow4CC_BillingAddress2
        '
        Me.cellColumnManagerRow4CC_BillingAddress2.Initialize("CC_BillingAddress2")
        '
        'cellColumnManagerRow4CC_BillingCity
        '
        Me.cellColumnManagerRow4CC_BillingCity.Initialize("CC_BillingCity")
        '
        'cellColumnManagerRow4CC_BillingState
        '
        Me.cellColumnManagerRow4CC_BillingState.Initialize("CC_BillingState")
        '
        'cellColumnManagerRow4CC_BillingZip
        '
        Me.cellColumnManagerRow4CC_BillingZip.Initialize("CC_BillingZip")
        '
        'cellColumnManagerRow4CC_BillingZipExt
        '
        Me.cellColumnManagerRow4CC_BillingZipExt.Initialize("CC_BillingZipExt")
        '
        'cellColumnManagerRow4CC_PIN
        '
        Me.cellColumnManagerRow4CC_PIN.Initialize("CC_PIN")
        '
        'cellColumnManagerRow4CC_PhoneNum
        '
        Me.cellColumnManagerRow4CC_PhoneNum.Initialize("CC_PhoneNum")
        '
        'cellColumnManagerRow4CC_TypeOfCard
        '
        Me.cellColumnManagerRow4CC_TypeOfCard.Initialize("CC_TypeOfCard")
        '
        'cellColumnManagerRow4AmountDue
        '
        Me.cellColumnManagerRow4AmountDue.Initialize("AmountDue")
        '
        'cellColumnManagerRow4RevenueItem
        '
        Me.cellColumnManagerRow4RevenueItem.Initialize("RevenueItem")
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgWebInput)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(736, 333)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Web Input"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgWebInput
        '
        Me.dgWebInput.Columns.Add(Me.colID1)
        Me.dgWebInput.Columns.Add(Me.colResponseID)
        Me.dgWebInput.Columns.Add(Me.colResponseDate)
        Me.dgWebInput.Columns.Add(Me.colQuestion)
        Me.dgWebInput.Columns.Add(Me.colResponse)
        Me.dgWebInput.Columns.Add(Me.colPageName)
        Me.dgWebInput.Columns.Add(Me.colEncrypted)
        Me.dgWebInput.Columns.Add(Me.colContentID)
        Me.dgWebInput.DataMember = "Table1"
        Me.dgWebInput.DataRowTemplate = Me.dataRowTemplate5
        Me.dgWebInput.DataSource = Me.dsWebInput
        Me.dgWebInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgWebInput.FixedHeaderRows.Add(Me.GroupByRow5)
        Me.dgWebInput.FixedHeaderRows.Add(Me.ColumnManagerRow5)
        Me.dgWebInput.Location = New System.Drawing.Point(0, 0)
        Me.dgWebInput.Name = "dgWebInput"
        Me.dgWebInput.ReadOnly = True
        Me.dgWebInput.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.dgWebInput.Size = New System.Drawing.Size(736, 333)
        Me.dgWebInput.TabIndex = 0
        '
        'colID1
        '
        Me.colID1.Title = "ID"
        Me.colID1.VisibleIndex = 0
        Me.colID1.Initialize("ID")
        '
        'colResponseID
        '
        Me.colResponseID.Title = "ResponseID"
        Me.colResponseID.VisibleIndex = 1
        Me.colResponseID.Initialize("ResponseID")
        '
        'colResponseDate
        '
        Me.colResponseDate.Title = "ResponseDate"
        Me.colResponseDate.VisibleIndex = 2
        Me.colResponseDate.Initialize("ResponseDate")
        '
        'colQuestion
        '
        Me.colQuestion.Title = "Question"
        Me.colQuestion.VisibleIndex = 3
        Me.colQuestion.Initialize("Question")
        '
        'colResponse
        '
        Me.colResponse.Title = "Response"
        Me.colResponse.VisibleIndex = 4
        Me.colResponse.Initialize("Response")
        '
        'colPageName
        '
        Me.colPageName.Title = "PageName"
        Me.colPageName.VisibleIndex = 5
        Me.colPageName.Initialize("PageName")
        '
        'colEncrypted
        '
        Me.colEncrypted.Title = "Encrypted"
        Me.colEncrypted.VisibleIndex = 6
        Me.colEncrypted.Initialize("Encrypted")
        '
        'colContentID
        '
        Me.colContentID.Title = "ContentID"
        Me.colContentID.VisibleIndex = 7
        Me.colContentID.Initialize("ContentID")
        '
        'dataRowTemplate5
        '
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ID)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ResponseID)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ResponseDate)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Question)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Response)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5PageName)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5Encrypted)
        Me.dataRowTemplate5.Cells.Add(Me.celldataRowTemplate5ContentID)
        '
        'celldataRowTemplate5ID
        '
        Me.celldataRowTemplate5ID.Initialize("ID")
        '
        'celldataRowTemplate5ResponseID
        '
        Me.celldataRowTemplate5ResponseID.Initialize("ResponseID")
        '
        'celldataRowTemplate5ResponseDate
        '
        Me.celldataRowTemplate5ResponseDate.Initialize("ResponseDate")
        '
        'celldataRowTemplate5Question
        '
        Me.celldataRowTemplate5Question.Initialize("Question")
        '
        'celldataRowTemplate5Response
        '
        Me.celldataRowTemplate5Response.Initialize("Response")
        '
        'celldataRowTemplate5PageName
        '
        Me.celldataRowTemplate5PageName.Initialize("PageName")
        '
        'celldataRowTemplate5Encrypted
        '
        Me.celldataRowTemplate5Encrypted.Initialize("Encrypted")
        '
        'celldataRowTemplate5ContentID
        '
        Me.celldataRowTemplate5ContentID.Initialize("ContentID")
        '
        'dsWebInput
        '
        Me.dsWebInput.DataSetName = "NewDataSet"
        Me.dsWebInput.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ID"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ResponseID"
        Me.DataColumn2.DataType = GetType(Integer)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "ResponseDate"
        Me.DataColumn3.DataType = GetType(Date)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Question"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Response"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "PageName"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Encrypted"
        Me.DataColumn7.DataType = GetType(Boolean)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ContentID"
        Me.DataColumn8.DataType = GetType(Integer)
        '
        'ColumnManagerRow5
        '
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ResponseID)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ResponseDate)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Question)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Response)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5PageName)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5Encrypted)
        Me.ColumnManagerRow5.Cells.Add(Me.cellColumnManagerRow5ContentID)
        '
        'cellColumnManagerRow5ID
        '
        Me.cellColumnManagerRow5ID.Initialize("ID")
        '
        'cellColumnManagerRow5ResponseID
        '
        Me.cellColumnManagerRow5ResponseID.Initialize("ResponseID")
        '
        'cellColumnManagerRow5ResponseDate
        '
        Me.cellColumnManagerRow5ResponseDate.Initialize("ResponseDate")
        '
        'cellColumnManagerRow5Question
        '
        Me.cellColumnManagerRow5Question.Initialize("Question")
        '
        'cellColumnManagerRow5Response
        '
        Me.cellColumnManagerRow5Response.Initialize("Response")
        '
        'cellColumnManagerRow5PageName
        '
        Me.cellColumnManagerRow5PageName.Initialize("PageName")
        '
        'cellColumnManagerRow5Encrypted
        '
        Me.cellColumnManagerRow5Encrypted.Initialize("Encrypted")
        '
        'cellColumnManagerRow5ContentID
        '
        Me.cellColumnManagerRow5ContentID.Initialize("ContentID")
        '
        'DsCCPayments1
        '
        Me.DsCCPayments1.DataSetName = "dsCCPayments"
        Me.DsCCPayments1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsCCPayments1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'daEventSignUpsHT
        '
        Me.daEventSignUpsHT.SelectCommand = Me.SqlSelectCommand8
        Me.daEventSignUpsHT.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventSignUpsHT", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("FName", "FName"), New System.Data.Common.DataColumnMapping("LName", "LName"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Comments", "Comments"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Attendees", "Attendees"), New System.Data.Common.DataColumnMapping("Paid", "Paid"), New System.Data.Common.DataColumnMapping("EventPriceID", "EventPriceID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("PaymentType", "PaymentType"), New System.Data.Common.DataColumnMapping("CC_NameOnCard", "CC_NameOnCard"), New System.Data.Common.DataColumnMapping("CC_BillingAddress", "CC_BillingAddress"), New System.Data.Common.DataColumnMapping("CC_City", "CC_City"), New System.Data.Common.DataColumnMapping("CC_State", "CC_State"), New System.Data.Common.DataColumnMapping("CC_Zip", "CC_Zip"), New System.Data.Common.DataColumnMapping("CC_CardNumber", "CC_CardNumber"), New System.Data.Common.DataColumnMapping("CC_SecurityCode", "CC_SecurityCode"), New System.Data.Common.DataColumnMapping("CC_MonthExpire", "CC_MonthExpire"), New System.Data.Common.DataColumnMapping("CC_YearExpire", "CC_YearExpire"), New System.Data.Common.DataColumnMapping("CC_TypeOfCard", "CC_TypeOfCard")})})
        '
        'SqlSelectCommand8
        '
        Me.SqlSelectCommand8.CommandText = resources.GetString("SqlSelectCommand8.CommandText")
        '
        'daEventSignUps
        '
        Me.daEventSignUps.SelectCommand = Me.SqlSelectCommand2
        Me.daEventSignUps.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EventPrice", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventSignUpID", "EventSignUpID"), New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("FName", "FName"), New System.Data.Common.DataColumnMapping("LName", "LName"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("Ext", "Ext"), New System.Data.Common.DataColumnMapping("Email", "Email"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Comments", "Comments"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ReminderType", "ReminderType"), New System.Data.Common.DataColumnMapping("Prefix", "Prefix"), New System.Data.Common.DataColumnMapping("Suffix", "Suffix"), New System.Data.Common.DataColumnMapping("Attendees", "Attendees"), New System.Data.Common.DataColumnMapping("OrgProfileID", "OrgProfileID"), New System.Data.Common.DataColumnMapping("Paid", "Paid"), New System.Data.Common.DataColumnMapping("Attended", "Attended"), New System.Data.Common.DataColumnMapping("Comp", "Comp"), New System.Data.Common.DataColumnMapping("DoNotInvoice", "DoNotInvoice"), New System.Data.Common.DataColumnMapping("EventPriceID", "EventPriceID"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Quantity", "Quantity"), New System.Data.Common.DataColumnMapping("OrgInd", "OrgInd"), New System.Data.Common.DataColumnMapping("OrgName", "OrgName"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("CC_NameOnCard", "CC_NameOnCard"), New System.Data.Common.DataColumnMapping("CC_BillingAddress", "CC_BillingAddress"), New System.Data.Common.DataColumnMapping("CC_City", "CC_City"), New System.Data.Common.DataColumnMapping("CC_State", "CC_State"), New System.Data.Common.DataColumnMapping("CC_Zip", "CC_Zip"), New System.Data.Common.DataColumnMapping("CC_CardNumber", "CC_CardNumber"), New System.Data.Common.DataColumnMapping("CC_SecurityCode", "CC_SecurityCode"), New System.Data.Common.DataColumnMapping("CC_MonthExpire", "CC_MonthExpire"), New System.Data.Common.DataColumnMapping("CC_YearExpire", "CC_YearExpire"), New System.Data.Common.DataColumnMapping("CC_TypeOfCard", "CC_TypeOfCard"), New System.Data.Common.DataColumnMapping("PaymentOption", "PaymentOption"), New System.Data.Common.DataColumnMapping("PaymentTypeID", "PaymentTypeID"), New System.Data.Common.DataColumnMapping("CheckNum", "CheckNum"), New System.Data.Common.DataColumnMapping("RefNo", "RefNo"), New System.Data.Common.DataColumnMapping("SignUpDate", "SignUpDate"), New System.Data.Common.DataColumnMapping("SurveyResponseID", "SurveyResponseID"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("Expr2", "Expr2"), New System.Data.Common.DataColumnMapping("Expr3", "Expr3"), New System.Data.Common.DataColumnMapping("Expr4", "Expr4"), New System.Data.Common.DataColumnMapping("ItemNum", "ItemNum"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("BasePrice", "BasePrice"), New System.Data.Common.DataColumnMapping("FlatFee", "FlatFee"), New System.Data.Common.DataColumnMapping("Descr", "Descr"), New System.Data.Common.DataColumnMapping("AttendeesForItem", "AttendeesForItem"), New System.Data.Common.DataColumnMapping("Taxable", "Taxable"), New System.Data.Common.DataColumnMapping("IsPublic", "IsPublic"), New System.Data.Common.DataColumnMapping("IsSponsorShip", "IsSponsorShip"), New System.Data.Common.DataColumnMapping("MaxItemsAvail", "MaxItemsAvail")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = resources.GetString("SqlSelectCommand2.CommandText")
        '
        'daPaymentsHT
        '
        Me.daPaymentsHT.SelectCommand = Me.SqlSelectCommand1
        Me.daPaymentsHT.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentsHT", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("InvoiceNumber", "InvoiceNumber"), New System.Data.Common.DataColumnMapping("InvoiceLineItemID", "InvoiceLineItemID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("PaymentDate", "PaymentDate"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("CC_CreditCardNum", "CC_CreditCardNum"), New System.Data.Common.DataColumnMapping("CC_ValidThrough", "CC_ValidThrough"), New System.Data.Common.DataColumnMapping("CC_NameOncard", "CC_NameOncard"), New System.Data.Common.DataColumnMapping("CC_BillingAddress1", "CC_BillingAddress1"), New System.Data.Common.DataColumnMapping("CC_BillingAddress2", "CC_BillingAddress2"), New System.Data.Common.DataColumnMapping("CC_BillingCity", "CC_BillingCity"), New System.Data.Common.DataColumnMapping("CC_BillingState", "CC_BillingState"), New System.Data.Common.DataColumnMapping("CC_BillingZip", "CC_BillingZip"), New System.Data.Common.DataColumnMapping("CC_BillingZipExt", "CC_BillingZipExt"), New System.Data.Common.DataColumnMapping("CC_PIN", "CC_PIN"), New System.Data.Common.DataColumnMapping("CC_PhoneNum", "CC_PhoneNum"), New System.Data.Common.DataColumnMapping("CC_TypeOfCard", "CC_TypeOfCard")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        '
        'daCCPayment
        '
        Me.daCCPayment.SelectCommand = Me.SqlCommand1
        Me.daCCPayment.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CC_Payment", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ASF", "ASF"), New System.Data.Common.DataColumnMapping("CC_PaymentID", "CC_PaymentID"), New System.Data.Common.DataColumnMapping("ProfileID", "ProfileID"), New System.Data.Common.DataColumnMapping("PaymentHeaderID", "PaymentHeaderID"), New System.Data.Common.DataColumnMapping("PaymentDate", "PaymentDate"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("CardType", "CardType"), New System.Data.Common.DataColumnMapping("CardNum", "CardNum"), New System.Data.Common.DataColumnMapping("NameOnCard", "NameOnCard"), New System.Data.Common.DataColumnMapping("Address1", "Address1"), New System.Data.Common.DataColumnMapping("Address2", "Address2"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("State", "State"), New System.Data.Common.DataColumnMapping("Zip", "Zip"), New System.Data.Common.DataColumnMapping("ZipExt", "ZipExt"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("PIN", "PIN"), New System.Data.Common.DataColumnMapping("PhoneNum", "PhoneNum"), New System.Data.Common.DataColumnMapping("ValidThrough", "ValidThrough"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("DateCreated", "DateCreated"), New System.Data.Common.DataColumnMapping("DateChanged", "DateChanged"), New System.Data.Common.DataColumnMapping("ChangedBy", "ChangedBy"), New System.Data.Common.DataColumnMapping("TransactionResult", "TransactionResult"), New System.Data.Common.DataColumnMapping("Processed", "Processed"), New System.Data.Common.DataColumnMapping("InvoiceNum", "InvoiceNum"), New System.Data.Common.DataColumnMapping("RevenueItem", "RevenueItem")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = resources.GetString("SqlCommand1.CommandText")
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'ddAdjustmentType
        '
        Me.ddAdjustmentType.DataSource = Me.DsAdjustmentTypes1
        Me.ddAdjustmentType.DisplayMember = "AdjustmentType.AdjustmentType"
        Me.ddAdjustmentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddAdjustmentType.FormattingEnabled = True
        Me.ddAdjustmentType.Location = New System.Drawing.Point(146, 71)
        Me.ddAdjustmentType.Name = "ddAdjustmentType"
        Me.ddAdjustmentType.Size = New System.Drawing.Size(437, 22)
        Me.ddAdjustmentType.TabIndex = 7
        Me.ddAdjustmentType.ValueMember = "AdjustmentType.AdjustmentTypeID"
        '
        'DsAdjustmentTypes1
        '
        Me.DsAdjustmentTypes1.DataSetName = "dsAdjustmentTypes"
        Me.DsAdjustmentTypes1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsAdjustmentTypes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Adjustment Type:"
        '
        'daAdjustmentTypes
        '
        Me.daAdjustmentTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAdjustmentTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daAdjustmentTypes.SelectCommand = Me.SqlCommand2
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
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT AdjustmentTypeID, AdjustmentType, Descr, GLAccountNum, NormalBalance, Date" & _
    "Created, DateChanged FROM AdjustmentType"
        Me.SqlCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@AdjustmentType", System.Data.SqlDbType.NVarChar, 50, "AdjustmentType"), New System.Data.SqlClient.SqlParameter("@Descr", System.Data.SqlDbType.NVarChar, 254, "Descr"), New System.Data.SqlClient.SqlParameter("@GLAccountNum", System.Data.SqlDbType.NVarChar, 50, "GLAccountNum"), New System.Data.SqlClient.SqlParameter("@NormalBalance", System.Data.SqlDbType.NVarChar, 10, "NormalBalance"), New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentTypeID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentTypeID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_AdjustmentType", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AdjustmentType", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateChanged", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateChanged", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Descr", System.Data.SqlDbType.NVarChar, 254, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Descr", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_GLAccountNum", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GLAccountNum", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_NormalBalance", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NormalBalance", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@AdjustmentTypeID", System.Data.SqlDbType.Int, 4, "AdjustmentTypeID")})
        '
        'txtBatchNum
        '
        Me.txtBatchNum.Location = New System.Drawing.Point(456, 103)
        Me.txtBatchNum.Name = "txtBatchNum"
        Me.txtBatchNum.ReadOnly = True
        Me.txtBatchNum.Size = New System.Drawing.Size(127, 22)
        Me.txtBatchNum.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(350, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Batch Number:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 14)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Reference Number:"
        '
        'txtRefNo
        '
        Me.txtRefNo.Location = New System.Drawing.Point(146, 102)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.Size = New System.Drawing.Size(185, 22)
        Me.txtRefNo.TabIndex = 12
        '
        'colARB
        '
        Me.colARB.Title = "ARB"
        Me.colARB.VisibleIndex = 34
        Me.colARB.Initialize("ARB")
        '
        'cellColumnManagerRow1ARB
        '
        Me.cellColumnManagerRow1ARB.Initialize("ARB")
        '
        'celldataRowTemplate1ARB
        '
        Me.celldataRowTemplate1ARB.Initialize("ARB")
        '
        'frmCreditCardRefunds
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(768, 502)
        Me.Controls.Add(Me.txtRefNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBatchNum)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddAdjustmentType)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRefundReason)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCreditCardRefunds"
        Me.Text = "Credit Card Refunds"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgCCPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCPayments21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgEventSignUps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEventSignUps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgEventSignUpsHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEventSignUpsHT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgOnlinePaymentsHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPaymentsHT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgWebInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsWebInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCPayments1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAdjustmentTypes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
