' The parts of frmInvoicesMain's InitializeComponent that no file holds. Every field of the form is created in the parts
' that stand (frm*.Designer.vb); the settings these parts made (layout, captions) are not in the repository. Part2 wires
' the connection and the data adapters that the form's code fills and updates, Part4 binds the invoice fields to
' DsInvoice1, as the designer did (the SQL is the designer's default: the code sets its own text before each Fill).
' Part5/Part6 put the controls on the form (a plain flow layout), Part7 ends what the first part began.
Partial Class frmInvoicesMain

    Private Sub InitializeComponentPart2()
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
        'daInvoice
        '
        Me.daInvoice.SelectCommand = Me.SqlSelectCommand2
        Me.daInvoice.UpdateCommand = Me.SqlUpdateCommand1
        Me.daInvoice.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Invoice")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT InvoiceNum, InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, BillToCity, BillToState, BillToZip, BillToZipExt, ShipToName, ShipToAddress1, ShipToAddress2, ShipToCity, ShipToState, ShipToZip, ShipToZipExt, Attention, DateDue, Terms, PO, Rep, ShipVia, DiscountType, DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, ReferenceNum, Memo, CustComments, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, InvoiceSent, DateSent, SentBy, CollectionRep, PostedBy, CommunicateWithProfileID, ShowMessage, ShowPayLink, DisableAccess, NotificationMessage, TrackingNumber, EstimatedCollectionDate FROM Invoice"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "UPDATE Invoice SET InvoiceDate = @InvoiceDate, AmountPaid = @AmountPaid, ProfileID = @ProfileID, BillToName = @BillToName, BillToAddress1 = @BillToAddress1, BillToAddress2 = @BillToAddress2, BillToCity = @BillToCity, BillToState = @BillToState, BillToZip = @BillToZip, BillToZipExt = @BillToZipExt, ShipToName = @ShipToName, ShipToAddress1 = @ShipToAddress1, ShipToAddress2 = @ShipToAddress2, ShipToCity = @ShipToCity, ShipToState = @ShipToState, ShipToZip = @ShipToZip, ShipToZipExt = @ShipToZipExt, Attention = @Attention, DateDue = @DateDue, Terms = @Terms, PO = @PO, Rep = @Rep, ShipVia = @ShipVia, DiscountType = @DiscountType, DiscountAmount = @DiscountAmount, TaxType = @TaxType, TaxAmount = @TaxAmount, ShippingCost = @ShippingCost, TotalCost = @TotalCost, ReferenceNum = @ReferenceNum, Memo = @Memo, CustComments = @CustComments, DateCreated = @DateCreated, DateChanged = @DateChanged, ChangedBy = @ChangedBy, Posted = @Posted, DatePosted = @DatePosted, Batch_Creation = @Batch_Creation, Batch_Posting = @Batch_Posting, InvoiceSent = @InvoiceSent, DateSent = @DateSent, SentBy = @SentBy, CollectionRep = @CollectionRep, PostedBy = @PostedBy, CommunicateWithProfileID = @CommunicateWithProfileID, ShowMessage = @ShowMessage, ShowPayLink = @ShowPayLink, DisableAccess = @DisableAccess, NotificationMessage = @NotificationMessage, TrackingNumber = @TrackingNumber, EstimatedCollectionDate = @EstimatedCollectionDate WHERE (InvoiceNum = @Original_InvoiceNum); SELECT InvoiceNum, InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, BillToCity, BillToState, BillToZip, BillToZipExt, ShipToName, ShipToAddress1, ShipToAddress2, ShipToCity, ShipToState, ShipToZip, ShipToZipExt, Attention, DateDue, Terms, PO, Rep, ShipVia, DiscountType, DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, ReferenceNum, Memo, CustComments, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, InvoiceSent, DateSent, SentBy, CollectionRep, PostedBy, CommunicateWithProfileID, ShowMessage, ShowPayLink, DisableAccess, NotificationMessage, TrackingNumber, EstimatedCollectionDate FROM Invoice WHERE (InvoiceNum = @InvoiceNum)"
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@InvoiceDate", System.Data.SqlDbType.DateTime, 8, "InvoiceDate"), _
        New System.Data.SqlClient.SqlParameter("@AmountPaid", System.Data.SqlDbType.Float, 8, "AmountPaid"), _
        New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"), _
        New System.Data.SqlClient.SqlParameter("@BillToName", System.Data.SqlDbType.NVarChar, 0, "BillToName"), _
        New System.Data.SqlClient.SqlParameter("@BillToAddress1", System.Data.SqlDbType.NVarChar, 0, "BillToAddress1"), _
        New System.Data.SqlClient.SqlParameter("@BillToAddress2", System.Data.SqlDbType.NVarChar, 0, "BillToAddress2"), _
        New System.Data.SqlClient.SqlParameter("@BillToCity", System.Data.SqlDbType.NVarChar, 0, "BillToCity"), _
        New System.Data.SqlClient.SqlParameter("@BillToState", System.Data.SqlDbType.NVarChar, 0, "BillToState"), _
        New System.Data.SqlClient.SqlParameter("@BillToZip", System.Data.SqlDbType.NVarChar, 0, "BillToZip"), _
        New System.Data.SqlClient.SqlParameter("@BillToZipExt", System.Data.SqlDbType.NVarChar, 0, "BillToZipExt"), _
        New System.Data.SqlClient.SqlParameter("@ShipToName", System.Data.SqlDbType.NVarChar, 0, "ShipToName"), _
        New System.Data.SqlClient.SqlParameter("@ShipToAddress1", System.Data.SqlDbType.NVarChar, 0, "ShipToAddress1"), _
        New System.Data.SqlClient.SqlParameter("@ShipToAddress2", System.Data.SqlDbType.NVarChar, 0, "ShipToAddress2"), _
        New System.Data.SqlClient.SqlParameter("@ShipToCity", System.Data.SqlDbType.NVarChar, 0, "ShipToCity"), _
        New System.Data.SqlClient.SqlParameter("@ShipToState", System.Data.SqlDbType.NVarChar, 0, "ShipToState"), _
        New System.Data.SqlClient.SqlParameter("@ShipToZip", System.Data.SqlDbType.NVarChar, 0, "ShipToZip"), _
        New System.Data.SqlClient.SqlParameter("@ShipToZipExt", System.Data.SqlDbType.NVarChar, 0, "ShipToZipExt"), _
        New System.Data.SqlClient.SqlParameter("@Attention", System.Data.SqlDbType.NVarChar, 0, "Attention"), _
        New System.Data.SqlClient.SqlParameter("@DateDue", System.Data.SqlDbType.DateTime, 8, "DateDue"), _
        New System.Data.SqlClient.SqlParameter("@Terms", System.Data.SqlDbType.NVarChar, 0, "Terms"), _
        New System.Data.SqlClient.SqlParameter("@PO", System.Data.SqlDbType.NVarChar, 0, "PO"), _
        New System.Data.SqlClient.SqlParameter("@Rep", System.Data.SqlDbType.NVarChar, 0, "Rep"), _
        New System.Data.SqlClient.SqlParameter("@ShipVia", System.Data.SqlDbType.NVarChar, 0, "ShipVia"), _
        New System.Data.SqlClient.SqlParameter("@DiscountType", System.Data.SqlDbType.NVarChar, 0, "DiscountType"), _
        New System.Data.SqlClient.SqlParameter("@DiscountAmount", System.Data.SqlDbType.Float, 8, "DiscountAmount"), _
        New System.Data.SqlClient.SqlParameter("@TaxType", System.Data.SqlDbType.NVarChar, 0, "TaxType"), _
        New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Float, 8, "TaxAmount"), _
        New System.Data.SqlClient.SqlParameter("@ShippingCost", System.Data.SqlDbType.Float, 8, "ShippingCost"), _
        New System.Data.SqlClient.SqlParameter("@TotalCost", System.Data.SqlDbType.Float, 8, "TotalCost"), _
        New System.Data.SqlClient.SqlParameter("@ReferenceNum", System.Data.SqlDbType.NVarChar, 0, "ReferenceNum"), _
        New System.Data.SqlClient.SqlParameter("@Memo", System.Data.SqlDbType.NVarChar, 0, "Memo"), _
        New System.Data.SqlClient.SqlParameter("@CustComments", System.Data.SqlDbType.NVarChar, 0, "CustComments"), _
        New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"), _
        New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"), _
        New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.NVarChar, 0, "ChangedBy"), _
        New System.Data.SqlClient.SqlParameter("@Posted", System.Data.SqlDbType.Bit, 1, "Posted"), _
        New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"), _
        New System.Data.SqlClient.SqlParameter("@Batch_Creation", System.Data.SqlDbType.NVarChar, 0, "Batch_Creation"), _
        New System.Data.SqlClient.SqlParameter("@Batch_Posting", System.Data.SqlDbType.NVarChar, 0, "Batch_Posting"), _
        New System.Data.SqlClient.SqlParameter("@InvoiceSent", System.Data.SqlDbType.Bit, 1, "InvoiceSent"), _
        New System.Data.SqlClient.SqlParameter("@DateSent", System.Data.SqlDbType.DateTime, 8, "DateSent"), _
        New System.Data.SqlClient.SqlParameter("@SentBy", System.Data.SqlDbType.NVarChar, 0, "SentBy"), _
        New System.Data.SqlClient.SqlParameter("@CollectionRep", System.Data.SqlDbType.Int, 4, "CollectionRep"), _
        New System.Data.SqlClient.SqlParameter("@PostedBy", System.Data.SqlDbType.NVarChar, 0, "PostedBy"), _
        New System.Data.SqlClient.SqlParameter("@CommunicateWithProfileID", System.Data.SqlDbType.Int, 4, "CommunicateWithProfileID"), _
        New System.Data.SqlClient.SqlParameter("@ShowMessage", System.Data.SqlDbType.Bit, 1, "ShowMessage"), _
        New System.Data.SqlClient.SqlParameter("@ShowPayLink", System.Data.SqlDbType.Bit, 1, "ShowPayLink"), _
        New System.Data.SqlClient.SqlParameter("@DisableAccess", System.Data.SqlDbType.Bit, 1, "DisableAccess"), _
        New System.Data.SqlClient.SqlParameter("@NotificationMessage", System.Data.SqlDbType.NVarChar, 0, "NotificationMessage"), _
        New System.Data.SqlClient.SqlParameter("@TrackingNumber", System.Data.SqlDbType.NVarChar, 0, "TrackingNumber"), _
        New System.Data.SqlClient.SqlParameter("@EstimatedCollectionDate", System.Data.SqlDbType.DateTime, 8, "EstimatedCollectionDate"), _
        New System.Data.SqlClient.SqlParameter("@Original_InvoiceNum", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceNum", System.Data.DataRowVersion.Original, Nothing), _
        New System.Data.SqlClient.SqlParameter("@InvoiceNum", System.Data.SqlDbType.Int, 4, "InvoiceNum")})
        '
        'daInvoiceLineItem
        '
        Me.daInvoiceLineItem.SelectCommand = Me.SqlSelectCommand1
        Me.daInvoiceLineItem.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoiceLineItem")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT RevenueItems.ItemName, ISNULL(Users.UserName, '') AS Username, InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum, InvoiceLineItem.Item, InvoiceLineItem.ItemNum, InvoiceLineItem.UnitPrice, InvoiceLineItem.Quantity, InvoiceLineItem.BasePrice, InvoiceLineItem.FlatFee, InvoiceLineItem.Descr, InvoiceLineItem.Amount, InvoiceLineItem.Taxable, InvoiceLineItem.Options, InvoiceLineItem.DateCreated, InvoiceLineItem.DateChanged, InvoiceLineItem.ChangedBy, InvoiceLineItem.SoldBy, InvoiceLineItem.ApplyDate, InvoiceLineItem.ServicePeriod_StartPeriod, InvoiceLineItem.ServicePeriod_EndPeriod, InvoiceLineItem.CommissionPercent, InvoiceLineItem.CommissionAmount, InvoiceLineItem.EventSignUpID, InvoiceLineItem.BillingID, InvoiceLineItem.PledgeID, InvoiceLineItem.ProjectID, InvoiceLineItem.eCommerceItemID, InvoiceLineItem.Posted, InvoiceLineItem.DatePosted, InvoiceLineItem.Batch_Creation, InvoiceLineItem.Batch_Posting, InvoiceLineItem.PostedBy, InvoiceLineItem.TaxAppliedToLineItemID, InvoiceLineItem.SalesID FROM InvoiceLineItem LEFT OUTER JOIN RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum LEFT OUTER JOIN Users ON InvoiceLineItem.SoldBy = Users.UserNum WHERE (InvoiceLineItem.InvoiceNum = @InvoiceNum)"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@InvoiceNum", System.Data.SqlDbType.Int, 4, "InvoiceNum")})
        '
        'daInvoicePayments
        '
        Me.daInvoicePayments.SelectCommand = Me.SqlSelectCommand3
        Me.daInvoicePayments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoicePayments")})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT PaymentTypes.PaymentType AS PaymentTypeDisplay, InvoicePayments.PaymentID, InvoicePayments.PaymentHeaderID, InvoicePayments.InvoiceNumber, InvoicePayments.InvoiceLineItemID, InvoicePayments.AppliedFromUnappliedPaymentID, InvoicePayments.ProfileID, InvoicePayments.PaymentDate, InvoicePayments.ApplyDate, InvoicePayments.PaymentTypeID, InvoicePayments.PaymentType, InvoicePayments.Amount, InvoicePayments.Refno, InvoicePayments.CheckNum, InvoicePayments.Notes, InvoicePayments.DateCreated, InvoicePayments.DateChanged, InvoicePayments.ChangedBy, InvoicePayments.Posted, InvoicePayments.DatePosted, InvoicePayments.Batch_Creation, InvoicePayments.Batch_Posting, InvoicePayments.PaymentSource, InvoicePayments.CC_CreditCardNum, InvoicePayments.CC_ValidThrough, InvoicePayments.CC_NameOnCard, InvoicePayments.CC_BillingAddress1, InvoicePayments.CC_BillingAddress2, InvoicePayments.CC_BillingCity, InvoicePayments.CC_BillingState, InvoicePayments.CC_BillingZip, InvoicePayments.CC_BillingZipExt, InvoicePayments.CC_PIN, InvoicePayments.CC_PhoneNum, InvoicePayments.PostedBy FROM InvoicePayments LEFT OUTER JOIN PaymentTypes ON InvoicePayments.PaymentTypeID = PaymentTypes.PaymentTypeID"
        Me.SqlSelectCommand3.Connection = Me.SqlConnection1
        '
        'daAdjustments
        '
        Me.daAdjustments.SelectCommand = Me.SqlSelectCommand4
        Me.daAdjustments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Adjustments")})
        '
        'SqlSelectCommand4
        '
        Me.SqlSelectCommand4.CommandText = "SELECT AdjustmentType.AdjustmentType AS AdjustmentTypeDisplay, Adjustments.* FROM Adjustments LEFT OUTER JOIN AdjustmentType ON Adjustments.AdjustmentTypeID = AdjustmentType.AdjustmentTypeID"
        Me.SqlSelectCommand4.Connection = Me.SqlConnection1
        '
        'daRevenueItems
        '
        Me.daRevenueItems.SelectCommand = Me.SqlSelectCommand5
        Me.daRevenueItems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "RevenueItems")})
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "SELECT ItemNum, ItemName FROM RevenueItems"
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        '
        'daPaymentTypes
        '
        Me.daPaymentTypes.SelectCommand = Me.SqlSelectCommand6
        Me.daPaymentTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentTypes")})
        '
        'SqlSelectCommand6
        '
        Me.SqlSelectCommand6.CommandText = "SELECT PaymentTypeID, PaymentType FROM PaymentTypes"
        Me.SqlSelectCommand6.Connection = Me.SqlConnection1
        '
        'daAdjustmentTypes
        '
        Me.daAdjustmentTypes.SelectCommand = Me.SqlSelectCommand7
        Me.daAdjustmentTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AdjustmentType")})
        '
        'SqlSelectCommand7
        '
        Me.SqlSelectCommand7.CommandText = "SELECT AdjustmentTypeID, AdjustmentType FROM AdjustmentType"
        Me.SqlSelectCommand7.Connection = Me.SqlConnection1
        '
        'daUsers
        '
        Me.daUsers.SelectCommand = Me.SqlSelectCommand8
        Me.daUsers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Users")})
        '
        'SqlSelectCommand8
        '
        Me.SqlSelectCommand8.CommandText = "SELECT UserName, UserNum FROM Users"
        Me.SqlSelectCommand8.Connection = Me.SqlConnection1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgLineItems)
        Me.TabPage1.Text = "Invoice Line Items"
        '
        'TabPage3
        '
        Me.TabPage3.Text = "Invoice Details"
        '
        'TabPage5
        '
        Me.TabPage5.Text = "Notification"
        '
        'dgLineItems
        '
        Me.dgLineItems.Columns.Add(Me.colItemName)
        Me.dgLineItems.Columns.Add(Me.colUsername)
        Me.dgLineItems.Columns.Add(Me.colLineItemID)
        Me.dgLineItems.Columns.Add(Me.colInvoiceNum)
        Me.dgLineItems.Columns.Add(Me.colItem)
        Me.dgLineItems.Columns.Add(Me.colItemNum)
        Me.dgLineItems.Columns.Add(Me.colUnitPrice)
        Me.dgLineItems.Columns.Add(Me.colQuantity)
        Me.dgLineItems.Columns.Add(Me.colBasePrice)
        Me.dgLineItems.Columns.Add(Me.colFlatFee)
        Me.dgLineItems.Columns.Add(Me.colDescr)
        Me.dgLineItems.Columns.Add(Me.colAmount1)
        Me.dgLineItems.Columns.Add(Me.colTaxable)
        Me.dgLineItems.Columns.Add(Me.colOptions)
        Me.dgLineItems.Columns.Add(Me.colDateCreated1)
        Me.dgLineItems.Columns.Add(Me.colDateChanged1)
        Me.dgLineItems.Columns.Add(Me.colChangedBy1)
        Me.dgLineItems.Columns.Add(Me.colSoldBy)
        Me.dgLineItems.Columns.Add(Me.colApplyDate1)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_StartPeriod)
        Me.dgLineItems.Columns.Add(Me.colServicePeriod_EndPeriod)
        Me.dgLineItems.Columns.Add(Me.colCommissionPercent)
        Me.dgLineItems.Columns.Add(Me.colCommissionAmount)
        Me.dgLineItems.Columns.Add(Me.colEventSignUpID)
        Me.dgLineItems.Columns.Add(Me.colBillingID)
        Me.dgLineItems.Columns.Add(Me.colProjectID)
        Me.dgLineItems.Columns.Add(Me.colPledgeID)
        Me.dgLineItems.Columns.Add(Me.coleCommerceItemID)
        Me.dgLineItems.Columns.Add(Me.colPosted2)
        Me.dgLineItems.Columns.Add(Me.colDatePosted2)
    End Sub

    Private Sub InitializeComponentPart4()
        Me.txtInvoiceNum.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.InvoiceNum", True))
        Me.txtProfileID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ProfileID", True))
        Me.txtBTName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToName", True))
        Me.txtBTAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToAddress1", True))
        Me.txtBTAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToAddress2", True))
        Me.txtBTCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToCity", True))
        Me.txtBTState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToState", True))
        Me.txtBTZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToZip", True))
        Me.txtBTZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.BillToZipExt", True))
        Me.txtSTName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToName", True))
        Me.txtSTAddress1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToAddress1", True))
        Me.txtSTAddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToAddress2", True))
        Me.txtSTCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToCity", True))
        Me.txtSTState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToState", True))
        Me.txtSTZip.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToZip", True))
        Me.txtSTZipExt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipToZipExt", True))
        Me.txtAttentionTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Attention", True))
        Me.dteInvoiceDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsInvoice1, "Invoice.InvoiceDate", True))
        Me.dteDateDue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.DsInvoice1, "Invoice.DateDue", True))
        Me.ddTerms.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Terms", True))
        Me.txtPO.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.PO", True))
        Me.txtRep.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Rep", True))
        Me.ddShipVia.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShipVia", True))
        Me.txtDiscountType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.DiscountType", True))
        Me.txtDiscountAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.DiscountAmount", True))
        Me.txtTaxType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.TaxType", True))
        Me.txtTaxAmount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.TaxAmount", True))
        Me.txtShippingCost.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ShippingCost", True))
        Me.txtTotalCost.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.TotalCost", True))
        Me.txtSumTotalCost.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.TotalCost", True))
        Me.txtAmountPaid.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.AmountPaid", True))
        Me.txtRefNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ReferenceNum", True))
        Me.txtMemo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Memo", True))
        Me.txtCustComments.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.CustComments", True))
        Me.txtChangedBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.ChangedBy", True))
        ' A check box shows a NULL bit unchecked and saves unchecked as 0 (Mono's binding throws on a NULL bit and then
        ' shows none of the later fields).
        Me.chkPosted.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsInvoice1, "Invoice.Posted", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkPosted.DataBindings("Checked").DataSourceNullValue = False
        Me.txtBatchCreation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Batch_Creation", True))
        Me.txtBatchPosting.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.Batch_Posting", True))
        Me.chkSent.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsInvoice1, "Invoice.InvoiceSent", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkSent.DataBindings("Checked").DataSourceNullValue = False
        Me.txtSentBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.SentBy", True))
        Me.chkShowMessage.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsInvoice1, "Invoice.ShowMessage", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowMessage.DataBindings("Checked").DataSourceNullValue = False
        Me.chkShowPayLink.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsInvoice1, "Invoice.ShowPayLink", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkShowPayLink.DataBindings("Checked").DataSourceNullValue = False
        Me.chkDisableAccess.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DsInvoice1, "Invoice.DisableAccess", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, False))
        Me.chkDisableAccess.DataBindings("Checked").DataSourceNullValue = False
        Me.txtNotificationMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.NotificationMessage", True))
        Me.txtTrackingNumber.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsInvoice1, "Invoice.TrackingNumber", True))
        ' The Users table itself (Mono's ComboBox resolves no "Users.UserName" member on a DataSet, and its binding then throws).
        Me.ddCollectionRep.DataSource = Me.DsUsers1.Users
        Me.ddCollectionRep.DisplayMember = "UserName"
        Me.ddCollectionRep.ValueMember = "UserNum"
        Me.ddCollectionRep.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsInvoice1, "Invoice.CollectionRep", True))
    End Sub

    Private Sub InitializeComponentPart5()
        '
        ' the form's own controls, laid out in one scrolling flow in the order the designer created them: their
        ' positions are not in the repository (the grids' tab pages and the tab pages' captions stand in Part2/Part3)
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        pnlLayout.Controls.Add(Me.txtInvoiceNum)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Text = "Last"
        pnlLayout.Controls.Add(Me.cmdLast)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Text = "Next"
        pnlLayout.Controls.Add(Me.cmdNext)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Text = "Previous"
        pnlLayout.Controls.Add(Me.cmdPrevious)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Text = "First"
        pnlLayout.Controls.Add(Me.cmdFirst)
        Me.txtProfileID.Name = "txtProfileID"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.lblProfileID.Name = "lblProfileID"
        Me.lblProfileID.Text = "Profile ID"
        pnlLayout.Controls.Add(Me.lblProfileID)
        Me.txtSQLText.Name = "txtSQLText"
        pnlLayout.Controls.Add(Me.txtSQLText)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Text = "New"
        pnlLayout.Controls.Add(Me.cmdNew)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "Save"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = "Delete"
        pnlLayout.Controls.Add(Me.cmdDelete)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Text = "Lookup"
        pnlLayout.Controls.Add(Me.cmdLookup)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        Me.cmdProfileLookUp.Text = "Profile Lookup"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.txtProfileName.Name = "txtProfileName"
        pnlLayout.Controls.Add(Me.txtProfileName)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.dteInvoiceDate.Name = "dteInvoiceDate"
        pnlLayout.Controls.Add(Me.dteInvoiceDate)
        Me.dteDateDue.Name = "dteDateDue"
        pnlLayout.Controls.Add(Me.dteDateDue)
        Me.txtAmountPaid.Name = "txtAmountPaid"
        pnlLayout.Controls.Add(Me.txtAmountPaid)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.txtBTName.Name = "txtBTName"
        pnlLayout.Controls.Add(Me.txtBTName)
        Me.txtBTAddress1.Name = "txtBTAddress1"
        pnlLayout.Controls.Add(Me.txtBTAddress1)
        Me.txtBTAddress2.Name = "txtBTAddress2"
        pnlLayout.Controls.Add(Me.txtBTAddress2)
        Me.txtBTCity.Name = "txtBTCity"
        pnlLayout.Controls.Add(Me.txtBTCity)
        Me.txtBTState.Name = "txtBTState"
        pnlLayout.Controls.Add(Me.txtBTState)
        Me.txtBTZip.Name = "txtBTZip"
        pnlLayout.Controls.Add(Me.txtBTZip)
        Me.txtBTZipExt.Name = "txtBTZipExt"
        pnlLayout.Controls.Add(Me.txtBTZipExt)
        Me.txtSTZipExt.Name = "txtSTZipExt"
        pnlLayout.Controls.Add(Me.txtSTZipExt)
        Me.txtSTZip.Name = "txtSTZip"
        pnlLayout.Controls.Add(Me.txtSTZip)
        Me.txtSTState.Name = "txtSTState"
        pnlLayout.Controls.Add(Me.txtSTState)
        Me.txtSTCity.Name = "txtSTCity"
        pnlLayout.Controls.Add(Me.txtSTCity)
        Me.txtSTAddress2.Name = "txtSTAddress2"
        pnlLayout.Controls.Add(Me.txtSTAddress2)
        Me.txtSTAddress1.Name = "txtSTAddress1"
        pnlLayout.Controls.Add(Me.txtSTAddress1)
        Me.txtSTName.Name = "txtSTName"
        pnlLayout.Controls.Add(Me.txtSTName)
        Me.txtRefNo.Name = "txtRefNo"
        pnlLayout.Controls.Add(Me.txtRefNo)
        Me.Label6.Name = "Label6"
        pnlLayout.Controls.Add(Me.Label6)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label8.Name = "Label8"
        pnlLayout.Controls.Add(Me.Label8)
        Me.txtMemo.Name = "txtMemo"
        pnlLayout.Controls.Add(Me.txtMemo)
        Me.txtCustComments.Name = "txtCustComments"
        pnlLayout.Controls.Add(Me.txtCustComments)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.txtPO.Name = "txtPO"
        pnlLayout.Controls.Add(Me.txtPO)
        Me.ddTerms.Name = "ddTerms"
        pnlLayout.Controls.Add(Me.ddTerms)
        Me.Label10.Name = "Label10"
        pnlLayout.Controls.Add(Me.Label10)
        Me.Label11.Name = "Label11"
        pnlLayout.Controls.Add(Me.Label11)
        Me.txtRep.Name = "txtRep"
        pnlLayout.Controls.Add(Me.txtRep)
        Me.ddShipVia.Name = "ddShipVia"
        pnlLayout.Controls.Add(Me.ddShipVia)
        Me.Label12.Name = "Label12"
        pnlLayout.Controls.Add(Me.Label12)
        Me.txtDiscountType.Name = "txtDiscountType"
        pnlLayout.Controls.Add(Me.txtDiscountType)
        Me.txtDiscountAmount.Name = "txtDiscountAmount"
        pnlLayout.Controls.Add(Me.txtDiscountAmount)
        Me.txtTaxType.Name = "txtTaxType"
        pnlLayout.Controls.Add(Me.txtTaxType)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        pnlLayout.Controls.Add(Me.txtTaxAmount)
        Me.txtShippingCost.Name = "txtShippingCost"
        pnlLayout.Controls.Add(Me.txtShippingCost)
        Me.Label18.Name = "Label18"
        pnlLayout.Controls.Add(Me.Label18)
        Me.txtTotalCost.Name = "txtTotalCost"
        pnlLayout.Controls.Add(Me.txtTotalCost)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Text = "View"
        pnlLayout.Controls.Add(Me.cmdView)
        Me.ddBTAddressPicker.Name = "ddBTAddressPicker"
        pnlLayout.Controls.Add(Me.ddBTAddressPicker)
        Me.ddSTAddressPicker.Name = "ddSTAddressPicker"
        pnlLayout.Controls.Add(Me.ddSTAddressPicker)
        Me.ddInvoiceNavigator.Name = "ddInvoiceNavigator"
        pnlLayout.Controls.Add(Me.ddInvoiceNavigator)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.ddAttention.Name = "ddAttention"
        pnlLayout.Controls.Add(Me.ddAttention)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.Label13.Name = "Label13"
        pnlLayout.Controls.Add(Me.Label13)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = "Print"
        pnlLayout.Controls.Add(Me.cmdPrint)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtAttentionTo.Name = "txtAttentionTo"
        pnlLayout.Controls.Add(Me.txtAttentionTo)
        Me.ddInvoiceType.Name = "ddInvoiceType"
        pnlLayout.Controls.Add(Me.ddInvoiceType)
        Me.lblInvoiceType.Name = "lblInvoiceType"
        Me.lblInvoiceType.Text = "Invoice Type"
        pnlLayout.Controls.Add(Me.lblInvoiceType)
        Me.lnkEditInvoice.Name = "lnkEditInvoice"
        Me.lnkEditInvoice.Text = "Edit Invoice"
        pnlLayout.Controls.Add(Me.lnkEditInvoice)
        Me.TabControl1.Size = New System.Drawing.Size(772, 209)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmInvoicesMain"
    End Sub

    Private Sub InitializeComponentPart6()
        '
        ' TabPage3 ("Invoice Details"): the controls the designer created right after it; its GroupBox1 holds the
        ' invoice summary boxes that GetInvoiceSummaryInfo fills when this tab is selected
        '
        Me.TabPage3.Name = "TabPage3"
        Dim pnlDetails As New System.Windows.Forms.FlowLayoutPanel()
        pnlDetails.Dock = System.Windows.Forms.DockStyle.Fill
        pnlDetails.AutoScroll = True
        pnlDetails.Name = "pnlDetails"
        Me.Label30.Name = "Label30"
        pnlDetails.Controls.Add(Me.Label30)
        Me.dteEstimatedCollectionDate.Name = "dteEstimatedCollectionDate"
        pnlDetails.Controls.Add(Me.dteEstimatedCollectionDate)
        Me.Label29.Name = "Label29"
        pnlDetails.Controls.Add(Me.Label29)
        Me.txtTrackingNumber.Name = "txtTrackingNumber"
        pnlDetails.Controls.Add(Me.txtTrackingNumber)
        Me.ddCollectionRep.Name = "ddCollectionRep"
        pnlDetails.Controls.Add(Me.ddCollectionRep)
        Me.Label16.Name = "Label16"
        pnlDetails.Controls.Add(Me.Label16)
        Me.Label15.Name = "Label15"
        pnlDetails.Controls.Add(Me.Label15)
        Me.Label14.Name = "Label14"
        pnlDetails.Controls.Add(Me.Label14)
        Me.txtSentBy.Name = "txtSentBy"
        pnlDetails.Controls.Add(Me.txtSentBy)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        pnlDetails.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Name = "GroupBox1"
        pnlDetails.Controls.Add(Me.GroupBox1)
        Me.Label23.Name = "Label23"
        pnlDetails.Controls.Add(Me.Label23)
        Me.txtBatchPosting.Name = "txtBatchPosting"
        pnlDetails.Controls.Add(Me.txtBatchPosting)
        Me.Label22.Name = "Label22"
        pnlDetails.Controls.Add(Me.Label22)
        Me.txtBatchCreation.Name = "txtBatchCreation"
        pnlDetails.Controls.Add(Me.txtBatchCreation)
        Me.dteDateChanged.Name = "dteDateChanged"
        pnlDetails.Controls.Add(Me.dteDateChanged)
        Me.Label21.Name = "Label21"
        pnlDetails.Controls.Add(Me.Label21)
        Me.Label20.Name = "Label20"
        pnlDetails.Controls.Add(Me.Label20)
        Me.txtChangedBy.Name = "txtChangedBy"
        pnlDetails.Controls.Add(Me.txtChangedBy)
        Me.chkSent.Name = "chkSent"
        Me.chkSent.Text = "Sent"
        pnlDetails.Controls.Add(Me.chkSent)
        Me.chkPosted.Name = "chkPosted"
        Me.chkPosted.Text = "Posted"
        pnlDetails.Controls.Add(Me.chkPosted)
        Me.dteDatePosted.Name = "dteDatePosted"
        pnlDetails.Controls.Add(Me.dteDatePosted)
        Me.TabPage3.Controls.Add(pnlDetails)
        Me.GroupBox1.Size = New System.Drawing.Size(340, 150)
        Dim pnlSummary As New System.Windows.Forms.FlowLayoutPanel()
        pnlSummary.Dock = System.Windows.Forms.DockStyle.Fill
        pnlSummary.AutoScroll = True
        pnlSummary.Name = "pnlSummary"
        Me.Label28.Name = "Label28"
        pnlSummary.Controls.Add(Me.Label28)
        Me.txtSumAmountDue.Name = "txtSumAmountDue"
        pnlSummary.Controls.Add(Me.txtSumAmountDue)
        Me.txtSumInvPayAdj.Name = "txtSumInvPayAdj"
        pnlSummary.Controls.Add(Me.txtSumInvPayAdj)
        Me.Label27.Name = "Label27"
        pnlSummary.Controls.Add(Me.Label27)
        Me.txtSumInvPayments.Name = "txtSumInvPayments"
        pnlSummary.Controls.Add(Me.txtSumInvPayments)
        Me.Label26.Name = "Label26"
        pnlSummary.Controls.Add(Me.Label26)
        Me.txtSumInvAdj.Name = "txtSumInvAdj"
        pnlSummary.Controls.Add(Me.txtSumInvAdj)
        Me.Label25.Name = "Label25"
        pnlSummary.Controls.Add(Me.Label25)
        Me.Label24.Name = "Label24"
        pnlSummary.Controls.Add(Me.Label24)
        Me.txtSumTotalCost.Name = "txtSumTotalCost"
        pnlSummary.Controls.Add(Me.txtSumTotalCost)
        Me.GroupBox1.Controls.Add(pnlSummary)
        '
        ' TabPage5 ("Notification"): the invoice's notification message and its switches
        '
        Me.TabPage5.Name = "TabPage5"
        Dim pnlNotification As New System.Windows.Forms.FlowLayoutPanel()
        pnlNotification.Dock = System.Windows.Forms.DockStyle.Fill
        pnlNotification.AutoScroll = True
        pnlNotification.Name = "pnlNotification"
        Me.Label19.Name = "Label19"
        pnlNotification.Controls.Add(Me.Label19)
        Me.txtNotificationMessage.Name = "txtNotificationMessage"
        pnlNotification.Controls.Add(Me.txtNotificationMessage)
        Me.chkDisableAccess.Name = "chkDisableAccess"
        Me.chkDisableAccess.Text = "Disable Access"
        pnlNotification.Controls.Add(Me.chkDisableAccess)
        Me.chkShowPayLink.Name = "chkShowPayLink"
        Me.chkShowPayLink.Text = "Show Pay Link"
        pnlNotification.Controls.Add(Me.chkShowPayLink)
        Me.chkShowMessage.Name = "chkShowMessage"
        Me.chkShowMessage.Text = "Show Message"
        pnlNotification.Controls.Add(Me.chkShowMessage)
        Me.TabPage5.Controls.Add(pnlNotification)
    End Sub

    Private Sub InitializeComponentPart7()
        ' the end of the designer's InitializeComponent: what its first part began
        CType(Me.DsInvoice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLineItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
    End Sub


End Class
