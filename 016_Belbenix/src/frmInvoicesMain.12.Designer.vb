Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents DsInvoice1 As Belbenix.dsInvoice
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents lblProfileID As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents cmdProfileLookUp As System.Windows.Forms.Button
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dteInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteDateDue As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBTName As System.Windows.Forms.TextBox
    Friend WithEvents txtBTAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBTAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBTCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBTState As System.Windows.Forms.TextBox
    Friend WithEvents txtBTZip As System.Windows.Forms.TextBox
    Friend WithEvents txtBTZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtSTZipExt As System.Windows.Forms.TextBox
    Friend WithEvents txtSTZip As System.Windows.Forms.TextBox
    Friend WithEvents txtSTState As System.Windows.Forms.TextBox
    Friend WithEvents txtSTCity As System.Windows.Forms.TextBox
    Friend WithEvents txtSTAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSTAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSTName As System.Windows.Forms.TextBox
    Friend WithEvents txtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustComments As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPO As System.Windows.Forms.TextBox
    Friend WithEvents ddTerms As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtRep As System.Windows.Forms.TextBox
    Friend WithEvents ddShipVia As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDiscountType As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxType As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtShippingCost As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCost As System.Windows.Forms.TextBox
    Friend WithEvents daInvoiceLineItem As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Private WithEvents colUsername As Xceed.Grid.DataBoundColumn
    Private WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Private WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colItem As Xceed.Grid.DataBoundColumn
    Private WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Private WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Private WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Private WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Private WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Private WithEvents colAmount1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Private WithEvents colOptions As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colApplyDate1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colServicePeriod_StartPeriod As Xceed.Grid.DataBoundColumn
    Private WithEvents colServicePeriod_EndPeriod As Xceed.Grid.DataBoundColumn
    Private WithEvents colCommissionPercent As Xceed.Grid.DataBoundColumn
    Private WithEvents colCommissionAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colEventSignUpID As Xceed.Grid.DataBoundColumn
    Private WithEvents colBillingID As Xceed.Grid.DataBoundColumn
    Private WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Private WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Private WithEvents coleCommerceItemID As Xceed.Grid.DataBoundColumn
    Private WithEvents colPosted2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDatePosted2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Creation2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Posting2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colPostedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colSalesID As Xceed.Grid.DataBoundColumn
    Private WithEvents colTaxAppliedToLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents DsInvoiceLineItem1 As Belbenix.dsInvoiceLineItem
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents colPaymentTypeDisplay As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentID As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentHeaderID As Xceed.Grid.DataBoundColumn
    Private WithEvents colInvoiceNumber As Xceed.Grid.DataBoundColumn
    Private WithEvents colInvoiceLineItemID As Xceed.Grid.DataBoundColumn
    Private WithEvents colAppliedFromUnappliedPaymentID As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentDate As Xceed.Grid.DataBoundColumn
    Private WithEvents colApplyDate As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentTypeID As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentType As Xceed.Grid.DataBoundColumn
    Private WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colRefno As Xceed.Grid.DataBoundColumn
    Private WithEvents colCheckNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colNotes As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Private WithEvents colPosted As Xceed.Grid.DataBoundColumn
    Private WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Creation As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentSource As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_CreditCardNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_ValidThrough As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_NameOnCard As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingAddress1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingAddress2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingCity As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingState As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingZip As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_BillingZipExt As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_PIN As Xceed.Grid.DataBoundColumn
    Private WithEvents colCC_PhoneNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents DsInvoicePayments1 As Belbenix.dsInvoicePayments
    Private WithEvents colAdjustmentTypeDisplay As Xceed.Grid.DataBoundColumn
    Private WithEvents colAdjustmentID As Xceed.Grid.DataBoundColumn
    Private WithEvents colAdjustmentAmount As Xceed.Grid.DataBoundColumn
    Private WithEvents colAdjustmentDate As Xceed.Grid.DataBoundColumn
    Private WithEvents colApplyDate2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colReferenceNum As Xceed.Grid.DataBoundColumn
    Private WithEvents colInvoiceNum1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colInvoiceLineItemID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colPaymentID1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colUnappliedPaymentID As Xceed.Grid.DataBoundColumn
    Private WithEvents colAdjustmentTypeID As Xceed.Grid.DataBoundColumn
    Private WithEvents colAdjustmentType As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateCreated2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDateChanged2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colChangedBy2 As Xceed.Grid.DataBoundColumn
    Private WithEvents colGLAccount As Xceed.Grid.DataBoundColumn
    Private WithEvents colPosted1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colDatePosted1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Creation1 As Xceed.Grid.DataBoundColumn
    Private WithEvents colBatch_Posting1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkPosted As System.Windows.Forms.CheckBox
    Friend WithEvents daInvoicePayments As System.Data.SqlClient.SqlDataAdapter
    Private WithEvents cellColumnManagerRow1PaymentTypeDisplay1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentHeaderID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1InvoiceNumber1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1InvoiceLineItemID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AppliedFromUnappliedPaymentID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ApplyDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentTypeID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentType1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Amount1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Refno1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CheckNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Notes1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Posted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DatePosted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Batch_Creation1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Batch_Posting1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentSource1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_CreditCardNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_ValidThrough1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_NameOnCard1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingAddress11 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingAddress21 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingCity1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingState1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingZip1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingZipExt1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_PIN1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_PhoneNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeDisplay1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentAmount1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ApplyDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Descr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ProfileID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ReferenceNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceLineItemID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3PaymentID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3UnappliedPaymentID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentType1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3GLAccount1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Posted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DatePosted1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Creation1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Posting1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ItemName1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Username1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2LineItemID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2InvoiceNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Item1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ItemNum1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2UnitPrice1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Quantity1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2BasePrice1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2FlatFee1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Descr1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Amount1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Taxable1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2Options1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2DateCreated1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2DateChanged1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2SoldBy1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ApplyDate1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ServicePeriod_StartPeriod1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ServicePeriod_EndPeriod1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2CommissionPercent1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2CommissionAmount1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2EventSignUpID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2BillingID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2ProjectID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow2PledgeID1 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeDisplay2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentAmount2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ApplyDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Descr2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ProfileID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ReferenceNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceLineItemID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3PaymentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3UnappliedPaymentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ChangedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3GLAccount2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Posted2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DatePosted2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Creation2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Posting2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentTypeDisplay2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentHeaderID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1InvoiceNumber2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1InvoiceLineItemID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1AppliedFromUnappliedPaymentID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ProfileID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ApplyDate2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentTypeID2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentType2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Amount2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Refno2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CheckNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Notes2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateCreated2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DateChanged2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1ChangedBy2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Posted2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1DatePosted2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Batch_Creation2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1Batch_Posting2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1PaymentSource2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_CreditCardNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_ValidThrough2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_NameOnCard2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingAddress12 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingAddress22 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingCity2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingState2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingZip2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_BillingZipExt2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_PIN2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow1CC_PhoneNum2 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeDisplay3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentAmount3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentDate3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ApplyDate3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Descr3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ProfileID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ReferenceNum3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceNum3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3InvoiceLineItemID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3PaymentID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3UnappliedPaymentID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentTypeID3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3AdjustmentType3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateCreated3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DateChanged3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3ChangedBy3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3GLAccount3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Posted3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3DatePosted3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Creation3 As Xceed.Grid.ColumnManagerCell
    Private WithEvents cellColumnManagerRow3Batch_Posting3 As Xceed.Grid.ColumnManagerCell

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.DsInvoice1 = New Belbenix.dsInvoice()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.lblProfileID = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.txtSQLText = New System.Windows.Forms.TextBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.cmdProfileLookUp = New System.Windows.Forms.Button()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dteInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.dteDateDue = New System.Windows.Forms.DateTimePicker()
        Me.txtAmountPaid = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBTName = New System.Windows.Forms.TextBox()
        Me.txtBTAddress1 = New System.Windows.Forms.TextBox()
        Me.txtBTAddress2 = New System.Windows.Forms.TextBox()
        Me.txtBTCity = New System.Windows.Forms.TextBox()
        Me.txtBTState = New System.Windows.Forms.TextBox()
        Me.txtBTZip = New System.Windows.Forms.TextBox()
        Me.txtBTZipExt = New System.Windows.Forms.TextBox()
        Me.txtSTZipExt = New System.Windows.Forms.TextBox()
        Me.txtSTZip = New System.Windows.Forms.TextBox()
        Me.txtSTState = New System.Windows.Forms.TextBox()
        Me.txtSTCity = New System.Windows.Forms.TextBox()
        Me.txtSTAddress2 = New System.Windows.Forms.TextBox()
        Me.txtSTAddress1 = New System.Windows.Forms.TextBox()
        Me.txtSTName = New System.Windows.Forms.TextBox()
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
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtRep = New System.Windows.Forms.TextBox()
        Me.ddShipVia = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDiscountType = New System.Windows.Forms.TextBox()
        Me.txtDiscountAmount = New System.Windows.Forms.TextBox()
        Me.txtTaxType = New System.Windows.Forms.TextBox()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.txtShippingCost = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTotalCost = New System.Windows.Forms.TextBox()
        Me.daInvoiceLineItem = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgLineItems = New Xceed.Grid.GridControl()
        Me.colItemName = New Xceed.Grid.DataBoundColumn()
        Me.colUsername = New Xceed.Grid.DataBoundColumn()
        Me.colLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum = New Xceed.Grid.DataBoundColumn()
        Me.colItem = New Xceed.Grid.DataBoundColumn()
        Me.colItemNum = New Xceed.Grid.DataBoundColumn()
        Me.colUnitPrice = New Xceed.Grid.DataBoundColumn()
        Me.colQuantity = New Xceed.Grid.DataBoundColumn()
        Me.colBasePrice = New Xceed.Grid.DataBoundColumn()
        Me.colFlatFee = New Xceed.Grid.DataBoundColumn()
        Me.colDescr = New Xceed.Grid.DataBoundColumn()
        Me.colAmount1 = New Xceed.Grid.DataBoundColumn()
        Me.colTaxable = New Xceed.Grid.DataBoundColumn()
        Me.colOptions = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated1 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged1 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy1 = New Xceed.Grid.DataBoundColumn()
        Me.colSoldBy = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate1 = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_StartPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colServicePeriod_EndPeriod = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionPercent = New Xceed.Grid.DataBoundColumn()
        Me.colCommissionAmount = New Xceed.Grid.DataBoundColumn()
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn()
        Me.colBillingID = New Xceed.Grid.DataBoundColumn()
        Me.colProjectID = New Xceed.Grid.DataBoundColumn()
        Me.colPledgeID = New Xceed.Grid.DataBoundColumn()
        Me.coleCommerceItemID = New Xceed.Grid.DataBoundColumn()
        Me.colPosted2 = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted2 = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation2 = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting2 = New Xceed.Grid.DataBoundColumn()
        Me.colPostedBy = New Xceed.Grid.DataBoundColumn()
        Me.colSalesID = New Xceed.Grid.DataBoundColumn()
        Me.colTaxAppliedToLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.mnuLineItems = New System.Windows.Forms.ContextMenu()
        Me.mnuLINewLineItem = New System.Windows.Forms.MenuItem()
        Me.mnuLIDeleteLineItem = New System.Windows.Forms.MenuItem()
        Me.mnuLINewLineItemAdjustment = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuLISaveChanges = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate2ItemName = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Username = New Xceed.Grid.DataCell()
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
        Me.celldataRowTemplate2ProjectID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PledgeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2eCommerceItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2PostedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2SalesID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate2TaxAppliedToLineItemID = New Xceed.Grid.DataCell()
        Me.DsInvoiceLineItem1 = New Belbenix.dsInvoiceLineItem()
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow2ItemName = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Username = New Xceed.Grid.ColumnManagerCell()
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
        Me.cellColumnManagerRow2ProjectID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PledgeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2eCommerceItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2PostedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2SalesID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow2TaxAppliedToLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgPayments = New Xceed.Grid.GridControl()
        Me.colPaymentTypeDisplay = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentHeaderID = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNumber = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItemID = New Xceed.Grid.DataBoundColumn()
        Me.colAppliedFromUnappliedPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentDate = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentType = New Xceed.Grid.DataBoundColumn()
        Me.colAmount = New Xceed.Grid.DataBoundColumn()
        Me.colRefno = New Xceed.Grid.DataBoundColumn()
        Me.colCheckNum = New Xceed.Grid.DataBoundColumn()
        Me.colNotes = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy = New Xceed.Grid.DataBoundColumn()
        Me.colPosted = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentSource = New Xceed.Grid.DataBoundColumn()
        Me.colCC_CreditCardNum = New Xceed.Grid.DataBoundColumn()
        Me.colCC_ValidThrough = New Xceed.Grid.DataBoundColumn()
        Me.colCC_NameOnCard = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress1 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingAddress2 = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingCity = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingState = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZip = New Xceed.Grid.DataBoundColumn()
        Me.colCC_BillingZipExt = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PIN = New Xceed.Grid.DataBoundColumn()
        Me.colCC_PhoneNum = New Xceed.Grid.DataBoundColumn()
        Me.mnuPayments = New System.Windows.Forms.ContextMenu()
        Me.mnuIPNewPayment = New System.Windows.Forms.MenuItem()
        Me.mnuIPDeletePayment = New System.Windows.Forms.MenuItem()
        Me.mnuIPNewPaymentAdjustment = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuIPSaveChanges = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuIPViewReciept = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate1PaymentTypeDisplay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentHeaderID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceNumber = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1InvoiceLineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1AppliedFromUnappliedPaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Refno = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CheckNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Notes = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1Batch_Posting = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1PaymentSource = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_CreditCardNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_ValidThrough = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_NameOnCard = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress1 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingAddress2 = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingCity = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingState = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZip = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_BillingZipExt = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PIN = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate1CC_PhoneNum = New Xceed.Grid.DataCell()
        Me.DsInvoicePayments1 = New Belbenix.dsInvoicePayments()
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow1PaymentTypeDisplay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentHeaderID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceNumber = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1InvoiceLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1AppliedFromUnappliedPaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Refno = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CheckNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Notes = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1PaymentSource = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_CreditCardNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_ValidThrough = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_NameOnCard = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress1 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingAddress2 = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingCity = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingState = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZip = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_BillingZipExt = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PIN = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow1CC_PhoneNum = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgAdjustments = New Xceed.Grid.GridControl()
        Me.colAdjustmentTypeDisplay = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentID = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentAmount = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentDate = New Xceed.Grid.DataBoundColumn()
        Me.colApplyDate2 = New Xceed.Grid.DataBoundColumn()
        Me.colDescr1 = New Xceed.Grid.DataBoundColumn()
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn()
        Me.colReferenceNum = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceNum1 = New Xceed.Grid.DataBoundColumn()
        Me.colInvoiceLineItemID1 = New Xceed.Grid.DataBoundColumn()
        Me.colPaymentID1 = New Xceed.Grid.DataBoundColumn()
        Me.colUnappliedPaymentID = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentTypeID = New Xceed.Grid.DataBoundColumn()
        Me.colAdjustmentType = New Xceed.Grid.DataBoundColumn()
        Me.colDateCreated2 = New Xceed.Grid.DataBoundColumn()
        Me.colDateChanged2 = New Xceed.Grid.DataBoundColumn()
        Me.colChangedBy2 = New Xceed.Grid.DataBoundColumn()
        Me.colGLAccount = New Xceed.Grid.DataBoundColumn()
        Me.colPosted1 = New Xceed.Grid.DataBoundColumn()
        Me.colDatePosted1 = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Creation1 = New Xceed.Grid.DataBoundColumn()
        Me.colBatch_Posting1 = New Xceed.Grid.DataBoundColumn()
        Me.mnuAdjustments = New System.Windows.Forms.ContextMenu()
        Me.mnuIADeleteAdjustment = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuIASaveChanges = New System.Windows.Forms.MenuItem()
        Me.dataRowTemplate3 = New Xceed.Grid.DataRow()
        Me.celldataRowTemplate3AdjustmentTypeDisplay = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3AdjustmentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3AdjustmentAmount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3AdjustmentDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ApplyDate = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Descr = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ProfileID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ReferenceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3InvoiceNum = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3InvoiceLineItemID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3PaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3UnappliedPaymentID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3AdjustmentTypeID = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3AdjustmentType = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateCreated = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DateChanged = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3ChangedBy = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3GLAccount = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Posted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3DatePosted = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Batch_Creation = New Xceed.Grid.DataCell()
        Me.celldataRowTemplate3Batch_Posting = New Xceed.Grid.DataCell()
        Me.DsAdjustments1 = New Belbenix.dsAdjustments()
        Me.GroupByRow3 = New Xceed.Grid.GroupByRow()
        Me.ColumnManagerRow3 = New Xceed.Grid.ColumnManagerRow()
        Me.cellColumnManagerRow3AdjustmentTypeDisplay = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AdjustmentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AdjustmentAmount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AdjustmentDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ApplyDate = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Descr = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ProfileID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ReferenceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3InvoiceNum = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3InvoiceLineItemID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3PaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3UnappliedPaymentID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AdjustmentTypeID = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3AdjustmentType = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateCreated = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DateChanged = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3ChangedBy = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3GLAccount = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Posted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3DatePosted = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Batch_Creation = New Xceed.Grid.ColumnManagerCell()
        Me.cellColumnManagerRow3Batch_Posting = New Xceed.Grid.ColumnManagerCell()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dteEstimatedCollectionDate = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTrackingNumber = New System.Windows.Forms.TextBox()
        Me.ddCollectionRep = New System.Windows.Forms.ComboBox()
        Me.DsUsers1 = New Belbenix.dsUsers()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSentBy = New System.Windows.Forms.TextBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSumAmountDue = New System.Windows.Forms.TextBox()
        Me.txtSumInvPayAdj = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSumInvPayments = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSumInvAdj = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSumTotalCost = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtBatchPosting = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBatchCreation = New System.Windows.Forms.TextBox()
        Me.dteDateChanged = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtChangedBy = New System.Windows.Forms.TextBox()
        Me.chkSent = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNotificationMessage = New System.Windows.Forms.TextBox()
        Me.chkDisableAccess = New System.Windows.Forms.CheckBox()
        Me.chkShowPayLink = New System.Windows.Forms.CheckBox()
        Me.chkShowMessage = New System.Windows.Forms.CheckBox()
        Me.chkPosted = New System.Windows.Forms.CheckBox()
        Me.dteDatePosted = New System.Windows.Forms.DateTimePicker()
        Me.daInvoicePayments = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daAdjustments = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand4 = New System.Data.SqlClient.SqlCommand()
        Me.cmdView = New System.Windows.Forms.Button()
        Me.daInvoice = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.ddBTAddressPicker = New System.Windows.Forms.ComboBox()
        Me.ddSTAddressPicker = New System.Windows.Forms.ComboBox()
        Me.ddInvoiceNavigator = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ddAttention = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.daRevenueItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.daPaymentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.daAdjustmentTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.DsAdjustmentTypePickList1 = New Belbenix.dsAdjustmentTypePickList()
        Me.daUsers = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cellColumnManagerRow1PaymentTypeDisplay1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentTypeDisplay1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentHeaderID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentHeaderID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1InvoiceNumber1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1InvoiceNumber1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1InvoiceLineItemID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1InvoiceLineItemID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AppliedFromUnappliedPaymentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AppliedFromUnappliedPaymentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ApplyDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ApplyDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentTypeID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentTypeID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentType1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentType1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Amount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Amount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Refno1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Refno1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CheckNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CheckNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Notes1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Notes1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Posted1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Posted1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DatePosted1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DatePosted1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Batch_Creation1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Batch_Creation1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Batch_Posting1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Batch_Posting1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentSource1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentSource1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_CreditCardNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_CreditCardNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_ValidThrough1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_ValidThrough1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_NameOnCard1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_NameOnCard1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingAddress11 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingAddress11 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingAddress21 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingAddress21 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingCity1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingCity1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingState1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingState1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingZip1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingZip1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingZipExt1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingZipExt1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_PIN1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_PIN1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_PhoneNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_PhoneNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeDisplay1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeDisplay1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentAmount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentAmount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ApplyDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ApplyDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProfileID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ProfileID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ReferenceNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ReferenceNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceLineItemID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceLineItemID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3PaymentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3PaymentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3UnappliedPaymentID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3UnappliedPaymentID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentType1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentType1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3GLAccount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3GLAccount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Posted1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Posted1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DatePosted1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DatePosted1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Creation1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Creation1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Posting1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Posting1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ItemName1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ItemName1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Username1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Username1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2LineItemID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2LineItemID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2InvoiceNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2InvoiceNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Item1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Item1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ItemNum1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ItemNum1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2UnitPrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2UnitPrice1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Quantity1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Quantity1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2BasePrice1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2BasePrice1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2FlatFee1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2FlatFee1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Descr1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Descr1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Amount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Amount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Taxable1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Taxable1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2Options1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2Options1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2DateCreated1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2DateCreated1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2DateChanged1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2DateChanged1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ChangedBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ChangedBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2SoldBy1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2SoldBy1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ApplyDate1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ApplyDate1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ServicePeriod_StartPeriod1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ServicePeriod_StartPeriod1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ServicePeriod_EndPeriod1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ServicePeriod_EndPeriod1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2CommissionPercent1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2CommissionPercent1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2CommissionAmount1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2CommissionAmount1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2EventSignUpID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2EventSignUpID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2BillingID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2BillingID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2ProjectID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2ProjectID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow2PledgeID1 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate2PledgeID1 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeDisplay2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeDisplay2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentAmount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentAmount2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentDate2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ApplyDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ApplyDate2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Descr2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Descr2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProfileID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ProfileID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ReferenceNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ReferenceNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceLineItemID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceLineItemID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3PaymentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3PaymentID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3UnappliedPaymentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3UnappliedPaymentID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentType2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentType2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateCreated2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateCreated2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateChanged2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateChanged2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ChangedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ChangedBy2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3GLAccount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3GLAccount2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Posted2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Posted2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DatePosted2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DatePosted2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Creation2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Creation2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Posting2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Posting2 = New Xceed.Grid.DataCell()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAttentionTo = New System.Windows.Forms.TextBox()
        Me.cellColumnManagerRow1PaymentTypeDisplay2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentTypeDisplay2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentHeaderID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentHeaderID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1InvoiceNumber2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1InvoiceNumber2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1InvoiceLineItemID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1InvoiceLineItemID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1AppliedFromUnappliedPaymentID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1AppliedFromUnappliedPaymentID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ProfileID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ProfileID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentDate2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ApplyDate2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ApplyDate2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentTypeID2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentTypeID2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentType2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentType2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Amount2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Amount2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Refno2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Refno2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CheckNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CheckNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Notes2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Notes2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateCreated2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateCreated2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DateChanged2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DateChanged2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1ChangedBy2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1ChangedBy2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Posted2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Posted2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1DatePosted2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1DatePosted2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Batch_Creation2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Batch_Creation2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1Batch_Posting2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1Batch_Posting2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1PaymentSource2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1PaymentSource2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_CreditCardNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_CreditCardNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_ValidThrough2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_ValidThrough2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_NameOnCard2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_NameOnCard2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingAddress12 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingAddress12 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingAddress22 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingAddress22 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingCity2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingCity2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingState2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingState2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingZip2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingZip2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_BillingZipExt2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_BillingZipExt2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_PIN2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_PIN2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow1CC_PhoneNum2 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate1CC_PhoneNum2 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeDisplay3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeDisplay3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentAmount3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentAmount3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentDate3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentDate3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ApplyDate3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ApplyDate3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Descr3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Descr3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ProfileID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ProfileID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ReferenceNum3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ReferenceNum3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceNum3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceNum3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3InvoiceLineItemID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3InvoiceLineItemID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3PaymentID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3PaymentID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3UnappliedPaymentID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3UnappliedPaymentID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentTypeID3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentTypeID3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3AdjustmentType3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3AdjustmentType3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateCreated3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateCreated3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DateChanged3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DateChanged3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3ChangedBy3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3ChangedBy3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3GLAccount3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3GLAccount3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Posted3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Posted3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3DatePosted3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3DatePosted3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Creation3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Creation3 = New Xceed.Grid.DataCell()
        Me.cellColumnManagerRow3Batch_Posting3 = New Xceed.Grid.ColumnManagerCell()
        Me.celldataRowTemplate3Batch_Posting3 = New Xceed.Grid.DataCell()
        Me.ddInvoiceType = New System.Windows.Forms.ComboBox()
        Me.lblInvoiceType = New System.Windows.Forms.Label()
        Me.lnkEditInvoice = New System.Windows.Forms.LinkLabel()
        CType(Me.DsInvoice1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
