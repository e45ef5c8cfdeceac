' Builds an HTML payment receipt. The chain starts from payment header ids (which yield invoice
' numbers, a payment total and the card's last four digits) or from invoice numbers, and ends in a
' call that takes loaded invoices. Every fragment is a VB XML literal template holding [[NAME]]
' placeholders, and each one is paired with a NameValueCollection whose keys match those names
' before both go to WC_DynamicText.GetDynamicText. Raw data values are HTML-encoded, while
' fragments this class has generated (invoice rows, line item rows, address blocks) are inserted
' unencoded. The UseSingleAddressBlock property changes how GenerateInvoiceTableRows renders rows
' for every receipt built by the instance.
Imports WelviNo

Public Class WC_ReceiptManager

    ''' <summary>
    ''' When True, GenerateInvoiceTableRows shows the billing address block only on the first
    ''' invoice row, so a receipt covering several invoices prints the address once.
    ''' </summary>
    Public Property UseSingleAddressBlock As Boolean

    ''' <summary>
    ''' Entry point from payment header ids: it totals the headers, collects the invoice numbers
    ''' paid by them, finds a card last-four, and passes an empty message so the configured receipt
    ''' message is used. If no headers are found, result is never assigned and Nothing is returned.
    ''' </summary>
    Public Function GenerateReceiptString(paymentHeaderIds As List(Of Integer)) As String
        Dim phMgr As New WC_PaymentHeaderManager(Nothing, Nothing)
        Dim result As String
        Dim invPayMgr As New WC_InvoicePaymentManager(Nothing, Nothing)
        Dim payHList = phMgr.GetPaymentHeaderList(paymentHeaderIds)
        If payHList IsNot Nothing AndAlso payHList.Any Then
            Dim invoiceNumbers As New List(Of Integer)
            ' A Double accumulator, so the total is a plain sum of each header's Amount, e.g.
            ' 100.25 + 49.75 gives 150.0.
            Dim paymentTotal = 0.0
            Dim accountLastFour = ""
            For Each payH In payHList
                Dim invoicePayments = invPayMgr.GetInvoicePaymentsForPaymentHeader(paymentHeaderIds)
                If invoicePayments IsNot Nothing AndAlso invoicePayments.Any Then
                    invoiceNumbers.AddRange(invoicePayments.Select(Function(x) x.InvoiceNumber))
                End If

                paymentTotal += payH.Amount
                ' Only the first header that yields a non-blank last-four is used; once
                ' accountLastFour is set, later headers are not looked up again.
                If String.IsNullOrWhiteSpace(accountLastFour) Then
                    accountLastFour = GetAccountLastFour(payH.PaymentHeaderID)
                End If
            Next
            result = GenerateReceiptString(invoiceNumbers, "", accountLastFour, paymentTotal)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Loads full invoices for the given numbers and hands them to the invoice-based overload.
    ''' </summary>
    Public Function GenerateReceiptString(invoiceNumbers As IEnumerable(Of Integer), message As String, accountLastFour As String, paymentTotal As Double) As String

        ' The three mapping flags ask the invoice manager to fill InvoiceLineItems, their
        ' Adjustments and the adjusted amounts; the row builders below read all of these.
        Dim invMgr As New WC_InvoiceManager("")
        invMgr.IncludeInvoiceLineItemsInDataMapping = True
        invMgr.IncludeLineItemAdjustmentsInDataMapping = True
        invMgr.IncludeAdjustedAmountDueInDataMapping = True
        Return GenerateReceiptString(invMgr.GetInvoiceList(invoiceNumbers.ToList), message, accountLastFour, paymentTotal)

    End Function


    ''' <summary>
    ''' Resolves a payment header's card last four digits through its CC_CreditCardNum, which refers
    ''' to a credit card transaction when it has the "ccid_" prefix. Returns an empty string when
    ''' the header, the reference or the transaction is not found.
    ''' </summary>
    Public Function GetAccountLastFour(paymentHeaderId As Integer) As String
        Dim result As String = ""

        Dim phMgr As New WC_PaymentHeaderManager(Nothing, Nothing)
        Dim phList = phMgr.GetPaymentHeaderList({paymentHeaderId}.ToList)
        If phList.Any Then
            Dim ccTransMgr As New WC_CreditCardTransactionManager
            ' The prefix test ignores case. Stripping the prefix leaves the transaction id, e.g.
            ' "ccid_42" becomes 42. Headers without the prefix are left out, so they produce no
            ' transaction lookup.
            Dim ccTransIds = phList.Where(Function(x) x.CC_CreditCardNum.ToLower.StartsWith("ccid_")).Select(Function(x) CInt(x.CC_CreditCardNum.Replace("ccid_", ""))).ToList
            If ccTransIds.Any Then
                Dim transList = ccTransMgr.GetCC_TransactionList(ccTransIds)
                If transList.Any Then
                    ' Only the first transaction's last-four is returned, even if several ids
                    ' matched.
                    result = transList.Select(Function(x) x.CardNumLast4Digits).FirstOrDefault
                End If
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Final stage: fills the outer receipt template. An empty or Nothing message is replaced by
    ''' the configured receipt message, so callers can pass "" to get the default.
    ''' </summary>
    Public Function GenerateReceiptString(invoices As IEnumerable(Of WC_Invoice), message As String, accountLastFour As String, paymentTotal As Double) As String

        If String.IsNullOrEmpty(message) Then
            message = GetMessageString()
        End If

        Dim divRoot = <div style="max-width:950px;font-family:Arial,Helvetica,sans-serif;">
                          <table style="width:100%">
                              <tr>
                                  <td>
                                      <table style="width:100%;">
                                          <tr style="vertical-align:top;">
                                              <td>
                                                  <div>Transaction was successful.</div>
                                              </td>
                                              <td rowspan="2" style="text-align:right">
                                                  <div style="display:inline-block;text-align:left">
                                                      <div>
                                                          <strong>[[ASSOCIATIONNAME]]</strong>
                                                      </div>
                                                      <div>[[ASSOCIATIONADDRES1]]</div>
                                                      <div>[[ASSOCIATIONADDRESS2]]</div>
                                                      <div>[[ASSOCIATIONCITY]], [[ASSOCIATIONSTATE]], [[ASSOCIATIONZIP]]</div>
                                                  </div>
                                              </td>
                                          </tr>
                                          <tr style="vertical-align:top;">
                                              <td>
                                                  <div>Below is your receipt.</div>
                                              </td>
                                          </tr>
                                          <tr style="vertical-align:top;">
                                              <td>
                                                  <div id="message">[[RECEIPTMESSAGE]]</div>
                                              </td>
                                          </tr>
                                          <tr style="vertical-align:top;">
                                              <td>
                                                  <div>
                                                      [[ACCOUNTLASTFOUR]]
                                                </div>
                                              </td>
                                          </tr>
                                      </table>
                                  </td>
                              </tr>

                              [[INVOICEROWS]]

                              <tr>
                                  <td style="text-align:left">
                                      <table style="min-width:250px;" align="right">
                                          <tr>
                                              <td style="text-align:left">Total Payments:</td>
                                              <td style="text-align:right">[[PAYMENTTOTAL]]</td>
                                          </tr>
                                      </table>
                                  </td>
                              </tr>
                          </table>

                      </div>

        ' The label is built here, so a blank last-four leaves the account line empty rather than
        ' showing a bare label. For example, "1234" becomes "Card/Account #:  ...1234".
        Dim accountLast4Text As String = ""
        If Not String.IsNullOrWhiteSpace(accountLastFour) Then
            accountLast4Text = "Card/Account #:  ..." & accountLastFour
        End If


        ' The template is serialized and then HTML-decoded, so any entities written out by the XML
        ' literal become plain characters before the placeholders are replaced.
        Dim rx = System.Web.HttpUtility.HtmlDecode(divRoot.ToString)
        Dim htmlHeadReplacements As System.Collections.Specialized.NameValueCollection = GetReceiptHeadReplacementCollection(invoices, message, accountLast4Text, paymentTotal)

        ' The head collection already contains the rendered invoice rows under INVOICEROWS, so
        ' this single call produces the whole receipt.
        Return WC_DynamicText.GetDynamicText(rx, htmlHeadReplacements)

    End Function


    ''' <summary>
    ''' Renders one invoice as a bordered table row: number and date, an optional billing address,
    ''' the line item rows with their adjustments, and the invoice total, amount paid and balance.
    ''' </summary>
    Public Function GenerateInvoiceTableRow(invoice As WC_Invoice, accountLastFour As String, showAddressBlock As Boolean) As String
        Dim tbl = <tr>
                      <td>
                          <table cellpadding="0" cellspacing="0" style="width:100%; border:1px solid black">
                              <tr>
                                  <td>
                                      <table style="min-width:250px; ">
                                          <tr>
                                              <td style="text-align:left">Invoice Number:</td>
                                              <td style="text-align:right">[[INVOICENUM]]</td>
                                          </tr>
                                          <tr>
                                              <td style="text-align:left">Date:</td>
                                              <td style="text-align:right">[[INVOICEDATE]]</td>
                                          </tr>
                                      </table>
                                  </td>
                                  <td style="vertical-align:top; text-align:right">
                                        [[ADDRESSINFO]]
                                      </td>
                              </tr>
                              <tr>
                                  <td colspan="2">
                                      <table border="0" cellpadding="3" cellspacing="0" style="width:100%;;border-collapse:collapse;">
                                          <tr>
                                              <td>
                                                  <strong>Line Item</strong>
                                              </td>
                                              <td>
                                                  <strong>Quantity</strong>
                                              </td>
                                              <td style="text-align:right">
                                                  <strong>Total</strong>
                                              </td>
                                          </tr>
            [[INVOICELINEITEMROWS]]
                                        </table>
                                  </td>
                              </tr>
                              <tr>
                                  <td></td>
                                  <td style="text-align:right">
                                      <div style="display:inline-block;text-align:left">
                                          <table align="right" style="min-width:250px;">
                                              <tr>
                                                  <td style="text-align:left">Invoice Total:</td>
                                                  <td style="text-align:right">[[INVOICETOTAL]]</td>
                                              </tr>
                                              <tr>
                                                  <td style="text-align:left">Amount Paid:</td>
                                                  <td style="text-align:right">[[AMOUNTPAID]]</td>
                                              </tr>
                                              <tr>
                                                  <td style="text-align:left">Balance:</td>
                                                  <td style="text-align:right">[[ADJUSTEDAMOUNTDUE]]</td>
                                              </tr>
                                          </table>
                                      </div>
                                  </td>
                              </tr>
                          </table>
                          <div style="margin-bottom: 30px;"></div>
                      </td>
                  </tr>

        ' Decoded for the same reason as the head template. Substitution runs after decoding, so
        ' the inserted values are not decoded again.
        Dim rx = System.Web.HttpUtility.HtmlDecode(tbl.ToString)
        Dim htmlInvoiceRowReplacements As System.Collections.Specialized.NameValueCollection = GetInvoiceRowReplacementCollection(invoice, accountLastFour, showAddressBlock)

        Return WC_DynamicText.GetDynamicText(rx, htmlInvoiceRowReplacements)
    End Function

    ''' <summary>
    ''' Builds the outer template's replacements and, through GenerateInvoiceTableRows, renders
    ''' every invoice row. When invoices is empty, the collection is returned with no entries, so no
    ''' placeholder in the head template gets a value, not even the message or payment total.
    ''' </summary>
    Public Function GetReceiptHeadReplacementCollection(invoices As List(Of WC_Invoice), message As String, accountLastFour As String, paymentTotal As Double) As System.Collections.Specialized.NameValueCollection
        Dim result As New System.Collections.Specialized.NameValueCollection

        If invoices.Any Then
            Dim asnMgr As New WC_AssociationInfoManager
            Dim assnInfo = asnMgr.GetAssociationInfo()

            result.Add("ACCOUNTLASTFOUR", System.Web.HttpUtility.HtmlEncode(accountLastFour))
            ' The message is not HTML-encoded, only its line breaks become <br/>. CRLF is listed
            ' first in the pattern so "A\r\nB" becomes "A<br/>B" with a single break, not two.
            result.Add("RECEIPTMESSAGE", System.Text.RegularExpressions.Regex.Replace(message, "\r\n|\n|\r", "<br/>"))
            ' The first invoice is always given an address block; whether later invoices also get
            ' one depends on UseSingleAddressBlock.
            result.Add("INVOICEROWS", GenerateInvoiceTableRows(invoices, accountLastFour, True))
            result.Add("ASSOCIATIONNAME", System.Web.HttpUtility.HtmlEncode(assnInfo.OrgName))
            result.Add("ASSOCIATIONADDRES1", System.Web.HttpUtility.HtmlEncode(assnInfo.Address1))
            result.Add("ASSOCIATIONADDRESS2", System.Web.HttpUtility.HtmlEncode(assnInfo.Address2))
            result.Add("ASSOCIATIONCITY", System.Web.HttpUtility.HtmlEncode(assnInfo.City))
            result.Add("ASSOCIATIONSTATE", System.Web.HttpUtility.HtmlEncode(assnInfo.State))
            result.Add("ASSOCIATIONZIP", System.Web.HttpUtility.HtmlEncode(assnInfo.Zip))

            ' The "c" format follows the current culture's currency, e.g. 150.0 gives "$150.00"
            ' under en-US.
            result.Add("PAYMENTTOTAL", paymentTotal.ToString("c"))
        End If

        Return result

    End Function

    ''' <summary>
    ''' Builds the replacements for one invoice row. Every amount is a sum over the invoice's line
    ''' items, so the row's figures come from the line items and not from any invoice-level total.
    ''' </summary>
    Public Function GetInvoiceRowReplacementCollection(invoice As WC_Invoice, accountLastFour As String, showAddressBlock As Boolean) As System.Collections.Specialized.NameValueCollection
        Dim result As New System.Collections.Specialized.NameValueCollection
        Dim outstandingAmount = 0.0

        result.Add("BILLTONAME", System.Web.HttpUtility.HtmlEncode(""))
        result.Add("ADDRESSINFO", GenerateAddressBlock(invoice, showAddressBlock))
        ' The printed date is the moment the receipt is generated, not a date taken from the
        ' invoice.
        result.Add("INVOICEDATE", System.DateTime.Now.ToString("MM/dd/yyyy"))
        result.Add("INVOICENUM", invoice.InvoiceNum)
        ' Amount Paid adds each line item's AdjustedPaymentAmount, e.g. lines paid 100 and 50 give
        ' "$150.00".
        result.Add("AMOUNTPAID", invoice.InvoiceLineItems.Sum(Function(x) x.AdjustedPaymentAmount).ToString("c"))
        If invoice.InvoiceLineItems IsNot Nothing Then
            ' The balance stays 0.0, printed as a zero currency amount, when the invoice has no
            ' line item list.
            outstandingAmount = invoice.InvoiceLineItems.Sum(Function(x) x.AdjustedAmountDue)
        End If
        result.Add("ADJUSTEDAMOUNTDUE", outstandingAmount.ToString("c"))
        result.Add("ACCOUNTLASTFOUR", accountLastFour)
        ' Produces the line item rows, each followed by that item's adjustment rows, to be
        ' inserted at [[INVOICELINEITEMROWS]].
        result.Add("INVOICELINEITEMROWS", GenerateInvoiceLineItemTableRows(invoice.InvoiceLineItems))
        ' The invoice total is the sum of AdjustedLineItemAmount, so adjustments are already
        ' reflected in it, while the rows list the unadjusted Amount of each item.
        result.Add("INVOICETOTAL", invoice.InvoiceLineItems.Sum(Function(x) x.AdjustedLineItemAmount).ToString("c"))

        Return result
    End Function

    ''' <summary>
    ''' A line item with a blank description falls back to the description of its revenue item,
    ''' looked up by ItemNum. If that lookup finds nothing, the blank description is kept.
    ''' </summary>
    Public Function GetLineItemReplacementCollection(lineItem As TeltaTia.WC_InvoiceLineItem) As System.Collections.Specialized.NameValueCollection
        Dim result As New System.Collections.Specialized.NameValueCollection
        Dim descr As String = lineItem.Descr
        If String.IsNullOrWhiteSpace(lineItem.Descr) Then
            Dim rvMgr As New WC_RevenueItemManager
            Dim itm = rvMgr.GetRevenueItem(lineItem.ItemNum)
            If itm IsNot Nothing Then
                descr = itm.Descr
            End If
        End If

        result.Add("DESC", System.Web.HttpUtility.HtmlEncode(descr))
        ' Quantity goes in without HTML encoding, while the description is encoded.
        result.Add("QUANTITY", lineItem.Quantity)
        ' This is the item's own Amount, before adjustments; the adjustment rows written after it
        ' show the changes.
        result.Add("AMOUNT", lineItem.Amount.ToString("c"))


        Return result
    End Function

    ''' <summary>
    ''' Replacements for one adjustment row: an encoded description and the adjustment amount in
    ''' currency format.
    ''' </summary>
    Public Function GetAdjustmentReplacementCollection(adjustment As TeltaTia.WC_Adjustment) As System.Collections.Specialized.NameValueCollection
        Dim result As New System.Collections.Specialized.NameValueCollection
        result.Add("DESC", System.Web.HttpUtility.HtmlEncode(adjustment.Descr))
        result.Add("AMOUNT", adjustment.AdjustmentAmount.ToString("c"))

        Return result
    End Function


    ''' <summary>
    ''' Reads the receipt message from the WebConnect_Automated configuration group and passes empty
    ''' strings for the other two lookup arguments. The call reads SettingValue directly, so it
    ''' depends on the lookup returning a setting object.
    ''' </summary>
    Public Function GetMessageString() As String
        Dim cfgMgr As New WC_ConfigSettingManager
        Return cfgMgr.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.WebConnect_Automated, "", "", WC_ConfigSetting.AutomaticReceiptsSettings.Receipt_Email_Message).SettingValue
    End Function

    ''' <summary>
    ''' Despite the parameter name, this takes line items. The same template is filled once for each
    ''' item, and the item's adjustment rows are appended right after it.
    ''' </summary>
    Public Function GenerateInvoiceLineItemTableRows(invoices As List(Of TeltaTia.WC_InvoiceLineItem)) As String

        Dim tmpl = <tr>
                       <td>[[DESC]]</td>
                       <td style="text-align:left">[[QUANTITY]]</td>
                       <td style="text-align:right">[[AMOUNT]]</td>
                   </tr>

        Dim builder As New System.Text.StringBuilder
        For Each row In invoices
            Dim replacements As System.Collections.Specialized.NameValueCollection = GetLineItemReplacementCollection(row)
            ' Unlike the invoice and head templates, this template is substituted without HTML
            ' decoding.
            Dim rowText = WC_DynamicText.GetDynamicText(tmpl.ToString(), replacements)
            builder.AppendLine(rowText)

            ' Adjustment rows are placed directly under their line item, so the table reads as
            ' item, its adjustments, then the next item.
            If row.Adjustments.Count > 0 Then
                builder.AppendLine(GenerateAdjustmentTableRows(row.Adjustments))
            End If

        Next
        Return builder.ToString

    End Function

    ''' <summary>
    ''' Adjustment rows span the description and quantity columns and are indented 20px, so they
    ''' read as sub-rows of the line item above.
    ''' </summary>
    Public Function GenerateAdjustmentTableRows(adjustments As List(Of TeltaTia.WC_Adjustment))
        Dim tmpl = <tr>
                       <td colspan="2" style="padding-left:20px;">Adjustment: [[DESC]]</td>
                       <td style="text-align:right">[[AMOUNT]]</td>
                   </tr>

        Dim builder As New System.Text.StringBuilder
        For Each row In adjustments
            Dim replacements As System.Collections.Specialized.NameValueCollection = GetAdjustmentReplacementCollection(row)
            Dim rowText = WC_DynamicText.GetDynamicText(tmpl.ToString(), replacements)
            builder.AppendLine(rowText)
        Next
        Return builder.ToString

    End Function

    ''' <summary>
    ''' Returns the filled billing-address fragment, or an empty string so that [[ADDRESSINFO]] is
    ''' replaced with nothing when the block is turned off.
    ''' </summary>
    Private Function GenerateAddressBlock(invoice As WC_Invoice, showAddressBlock As Boolean)

        If showAddressBlock Then
            Dim template = <div style="text-align:left;display:inline-block;">
                                <div style="margin-right:10px;">Billing Information: </div>
                                <div><strong>[[BILLTONAME]]</strong></div>
                                <div>[[BILLTOADDRESS1]]</div>
                                <div>[[BILLTOADDRESS2]]</div>

                                <div>[[BILLTOCITY]], [[BILLTOSTATE]], [[BILLTOZIP]]</div>
                           </div>

            'Add client address block
            Dim replacements As System.Collections.Specialized.NameValueCollection = GetAddressBlockReplacementCollection(invoice)

            Return WC_DynamicText.GetDynamicText(template.ToString(), replacements)

        Else

            Return ""

        End If

    End Function


    ''' <summary>
    ''' All bill-to fields are HTML-encoded, since they are data inserted into markup.
    ''' </summary>
    Private Function GetAddressBlockReplacementCollection(invoice As WC_Invoice) As System.Collections.Specialized.NameValueCollection
        Dim nvlc As New System.Collections.Specialized.NameValueCollection
        nvlc.Add("BILLTONAME", System.Web.HttpUtility.HtmlEncode(invoice.BillToName))
        nvlc.Add("BILLTOADDRESS1", System.Web.HttpUtility.HtmlEncode(invoice.BillToAddress1))
        nvlc.Add("BILLTOADDRESS2", System.Web.HttpUtility.HtmlEncode(invoice.BillToAddress2))
        nvlc.Add("BILLTOCITY", System.Web.HttpUtility.HtmlEncode(invoice.BillToCity))
        nvlc.Add("BILLTOSTATE", System.Web.HttpUtility.HtmlEncode(invoice.BillToState))
        nvlc.Add("BILLTOZIP", System.Web.HttpUtility.HtmlEncode(invoice.BillToZip))

        Return nvlc

    End Function


    ''' <summary>
    ''' Concatenates one table row per invoice. With UseSingleAddressBlock on, the local flag is
    ''' cleared after the first row: three invoices passed True give an address on row 1 only. With
    ''' it off, every row uses the flag as passed.
    ''' </summary>
    Private Function GenerateInvoiceTableRows(invoices As List(Of WC_Invoice), accountLastFour As String, showAddressBlock As Boolean)

        Dim builder As New System.Text.StringBuilder
        For Each inv In invoices
            builder.AppendLine(GenerateInvoiceTableRow(inv, accountLastFour, showAddressBlock))
            If UseSingleAddressBlock Then
                showAddressBlock = False
            End If
        Next
        Return builder.ToString

    End Function

End Class
