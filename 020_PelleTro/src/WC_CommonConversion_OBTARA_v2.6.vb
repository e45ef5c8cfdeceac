' Converts source billing transactions into destination invoices, invoice line items, invoice
' payments and payment headers, for either one member or one rep group per call. On first use the
' single method fills each of its three source tables through an OleDb adapter, and because those
' tables are passed by reference, later calls reuse the loaded rows. For each selected transaction
' it builds an invoice, then that transaction's trid line items, then each line item's trdl
' payments, pairing every payment with a payment header that shares its ID. The class-level
' counters mint_LineItemID and mint_PaymentID and the list mlst_InvNo carry state across calls, so
' new IDs keep increasing and invoice numbers already converted are skipped.
Imports System.Data.OleDb
Imports WelviNo

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' The ByRef source tables act as caches: an empty one is filled here and stays filled for the
    ''' caller's next call. The member ID takes precedence over the rep ID wherever both are tested,
    ''' so only one of them is expected to be non-zero.
    ''' </summary>
    Public Overridable Sub AddTransactions( _
         ByVal intMEMID As Integer, _
         ByVal intREPID As Integer, _
         ByRef mobj_SourceTable_Invoices As DataTable, _
         ByRef mobj_SourceTable_InvoiceLineItem As DataTable, _
         ByRef mobj_DestTable_Invoices As dsInvoice.InvoiceDataTable, _
         ByVal mobj_DestTable_InvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable, _
         ByRef mobj_SourceTable_InvoicePayments As DataTable, _
         ByRef mobj_DestTable_InvoicePayments As dsInvoicePayments.InvoicePaymentsDataTable, _
         ByRef mobj_SourceTable_PaymentHeader As DataTable, _
         ByRef mobj_DestTable_PaymentHeader As dsPaymentHeader.PaymentHeaderDataTable _
         )

        ' custom code
        '
        ' 12/21/2015 - we use trdl in here directly (payments)
        ' 01/14/2016 - for all orgs we need to swap rev item number using the items returned by GetRevenueItemNum()
        ' 05/06/2016 - 09/22/2016
        '            - Fix: Get line item's payments using line items id

        Dim mint_MemID As Integer = intMEMID
        Dim mint_RepID As Integer = intREPID
        ' Stays 0 unless a rep ID is given, and is only used for rep-group invoices.
        Dim mint_ProfileID As Integer = 0
        ' Declared as Object because they hold LINQ queries, which run their filters when the For
        ' Each loops enumerate them.
        Dim drt_SourceMembers As Object
        Dim drt_SourceItemTransactions As Object
        Dim objrow_SourceTrans As DataRow
        Dim dr_NewInvoice As dsInvoice.InvoiceRow
        Dim dr_NewInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
        Dim dbl_TotalAmountPaidForLineItem As Double
        Dim objrow_SourceItem As DataRow
        Dim objrow_SourceInvoicePayment As DataRow

        ' Fill source tables, if necessary
        If mobj_SourceTable_Invoices.Rows.Count < 1 Then
            ' Runs only when the cached invoices table is empty, so the query executes once per
            ' loaded table no matter how many members are converted. It selects transactions with
            ' a positive invoice number, a positive amount and an invoice date after
            ' mdtm_ConvertRecordsStartDate. The left join to addr keeps transactions that have no
            ' billing address, with null address columns. Ordering by tran_id makes invoices get
            ' created in transaction order.
            Dim dad As OleDbDataAdapter = GetSourceDataAdapter()

            ' set a select command that fills the source table.
            dad.SelectCommand.CommandText = "select tran_.id, tran_.tran_id, tran_.amount as tranamount, tran_.amtrecdist, tran_.inv_no, tran_.bill_name, tran_.bill_comp, tran_.dateduepay, tran_.inv_date, tran_.dateupdate, tran_.initials, addr.address1, addr.address2, addr.city, addr.state, addr.zip, tran_.rep_id as tran_rep_id from tran_ left outer join addr on tran_.billadd_id = addr.addr_id where inv_no > 0 and tran_.amount > 0 AND (tran_.inv_date IS NOT NULL AND tran_.inv_date > {" & _
                mdtm_ConvertRecordsStartDate.ToShortDateString() & "}) order by tran_.tran_id"

            ' get the info
            dad.Fill(mobj_SourceTable_Invoices)
            ' Disposing the adapter after Fill leaves the loaded rows in the table.
            dad.Dispose()
        End If

        ' get the members data rows
        If mint_MemID <> 0 Then
            ' Compares trimmed string forms, so an id column holding 42 matches a mint_MemID of 42
            ' whatever the column's type.
            drt_SourceMembers = From objrow_SourceMember As DataRow In mobj_SourceTable_Invoices.Rows _
                        Where objrow_SourceMember("id").ToString.Trim = mint_MemID.ToString.Trim _
                        Select objrow_SourceMember
        ElseIf mint_RepID <> 0 Then
            'only want invoices with non-zero inv_no
            drt_SourceMembers = From objrow_SourceMember As DataRow In mobj_SourceTable_Invoices.Rows _
                        Where objrow_SourceMember("tran_rep_id").ToString().Trim() = mint_RepID.ToString().Trim() _
                            And objrow_SourceMember("inv_no").ToString().Trim() <> 0 _
                            Select objrow_SourceMember
        Else
            ' Neither selector was given, so an error is recorded and no query is assigned.
            AddErrorMessage("No memID or repID passed to AddTransactions")
        End If

        ' Looked up once, outside the loop, and shared by every invoice in the rep group.
        If mint_RepID <> 0 Then mint_ProfileID = GetProfileIDFromRepID(mint_RepID)
        'there will be more than one invoice/member.
        For Each objrow_SourceTrans In drt_SourceMembers

            ' A new row is created on every pass but is attached only when its invoice number is
            ' new and its total is positive.
            dr_NewInvoice = mobj_DestTable_Invoices.NewInvoiceRow

            'set the invoice number variable first because need it to check inv_no already exists
            Dim mstr_InvoiceNum As String = objrow_SourceTrans("inv_no").ToString.Trim

            'have invoice # need to check if dest invoice table has been added to in case invoice spans org changes
            Dim rowFound = (From num In mlst_InvNo Where num = mstr_InvoiceNum Select True).FirstOrDefault()

            'will have one invoice for each transaction.
            If Not rowFound Then

                'use profile of memID. For a rep group, use rep profile.
                If mint_MemID <> 0 Then
                    ' The web-users source ID is remapped to mint_WebUsersDestID. Any other member
                    ' ID is used directly as the profile ID.
                    dr_NewInvoice.ProfileID = CInt(IIf(mint_MemID = mint_WebUsersSourceID, mint_WebUsersDestID, mint_MemID))
                Else
                    ' Rep-group invoices use the profile found from the rep ID.
                    dr_NewInvoice.ProfileID = mint_ProfileID
                End If

                ' get amount paid from the transaction; not from payments table
                dr_NewInvoice.AmountPaid = CDec(objrow_SourceTrans("amtrecdist"))
                ' The invoice number becomes the key that line items and payments below copy from
                ' this row.
                dr_NewInvoice.InvoiceNum = objrow_SourceTrans("inv_no")

                ' No discounts are carried over from the source.
                dr_NewInvoice.DiscountAmount = 0

                'invoice total cost has been paid in cash, or by credit card, or by bank account.
                dr_NewInvoice.TotalCost = CDec(objrow_SourceTrans("tranamount"))

                ' All other hard coded data
                dr_NewInvoice.BillToName = IFNull(objrow_SourceTrans("bill_comp"), "").ToString.Trim

                ' Each address field is set only when the source value is not null, so otherwise
                ' the destination column keeps its default.
                If IsDBNull(objrow_SourceTrans("address1")) = False Then dr_NewInvoice.BillToAddress1 = IFNull(objrow_SourceTrans("address1"), "").ToString.Trim

                If IsDBNull(objrow_SourceTrans("address2")) = False Then dr_NewInvoice.BillToAddress2 = IFNull(objrow_SourceTrans("address2"), "").ToString.Trim

                If IsDBNull(objrow_SourceTrans("city")) = False Then dr_NewInvoice.BillToCity = IFNull(objrow_SourceTrans("city"), "").ToString.Trim

                If IsDBNull(objrow_SourceTrans("state")) = False Then dr_NewInvoice.BillToState = IFNull(objrow_SourceTrans("state"), "").ToString.Trim

                ' Needs at least five characters after trimming. The first five become the zip. An
                ' extension is set only when the value is longer than six characters, taken from
                ' the sixth character on. For 12345-6789 the zip is 12345 and the extension is
                ' -6789, dash included. For a six-character value the sixth character is dropped,
                ' and for fewer than five characters neither field is set.
                If IsDBNull(objrow_SourceTrans("zip")) = False AndAlso Len(objrow_SourceTrans("zip").ToString.Trim) >= 5 Then
                    dr_NewInvoice.BillToZip = objrow_SourceTrans("zip").ToString.Trim.Substring(0, 5)
                    If Len(objrow_SourceTrans("zip").ToString.Trim) > 6 Then
                        dr_NewInvoice.BillToZipExt = objrow_SourceTrans("zip").ToString.Trim.Substring(5)
                    End If
                End If

                ' bill_name goes to Attention, while bill_comp was used above for BillToName.
                If IsDBNull(objrow_SourceTrans("bill_name")) = False Then dr_NewInvoice.Attention = objrow_SourceTrans("bill_name").ToString.Trim

                ' An invalid or missing date falls back to a fixed early sentinel date.
                If IsValidDate(objrow_SourceTrans("inv_date")) Then
                    dr_NewInvoice.InvoiceDate = CDate(objrow_SourceTrans("inv_date"))
                Else
                    dr_NewInvoice.InvoiceDate = CDate("1/1/1900")
                End If

                ' The due date uses the same sentinel fallback.
                If IsValidDate(objrow_SourceTrans("dateduepay")) Then
                    dr_NewInvoice.DateDue = CDate(objrow_SourceTrans("dateduepay"))
                Else
                    dr_NewInvoice.DateDue = CDate("1/1/1900")
                End If

                ' When the invoice date is the sentinel, the due date is used instead. If both are
                ' invalid, the invoice date stays at the sentinel.
                If dr_NewInvoice.InvoiceDate <= CDate("1/1/1900") Then
                    dr_NewInvoice.InvoiceDate = dr_NewInvoice.DateDue
                End If

                ' Audit stamps. The same "wc conversion" marker is used on every row this method
                ' creates.
                dr_NewInvoice.DateCreated = Date.Now
                dr_NewInvoice.DateChanged = Date.Now
                dr_NewInvoice.ChangedBy = "wc conversion"

                ' add the new invoice row to the destination table.
                If dr_NewInvoice.TotalCost > 0 Then
                    ' Only positive-cost invoices are kept. Recording the number in mlst_InvNo
                    ' makes later passes and later calls skip any transaction that carries the
                    ' same invoice number.
                    mobj_DestTable_Invoices.Rows.Add(dr_NewInvoice)

                    ' we have added a new invoice, so add in to list of invoice #s.
                    mlst_InvNo.Add(objrow_SourceTrans("inv_no").ToString.Trim())
                End If

                ' source invoiceitems table
                If mobj_SourceTable_InvoiceLineItem.Rows.Count < 1 Then
                    ' The whole trid table with positive amounts is loaded once, then filtered in
                    ' memory per transaction below.
                    Dim dad_invoicelineitem As OleDbDataAdapter = GetSourceDataAdapter()

                    ' set a select command that fills the source table.
                    dad_invoicelineitem.SelectCommand.CommandText = "select trid_id, descript, acctcode, amount as tridamount, function, item_no, part_id, id, tran_id, rep_id, gl_acct, gl_acrl from trid where amount > 0"
                    ' get the info
                    dad_invoicelineitem.Fill(mobj_SourceTable_InvoiceLineItem)
                    dad_invoicelineitem.Dispose()
                End If

                ' tran_id is parsed to an integer, and the filters below compare its string form
                ' against trimmed column text.
                Dim mint_TrandID As Integer = CInt(objrow_SourceTrans("tran_id").ToString.Trim)

                ' if mint_MemID <> 0 then we should be checking by id but not checking rep_id.
                ' if mint_Repid <> 0 then we should be checking by repid but not checking id.
                If mint_MemID <> 0 Then
                    ' In member mode, line items must match both the transaction and the member
                    ' id. In rep mode they must match the transaction and rep_id.
                    Dim strSelect6 As String = "tran_id = " & objrow_SourceTrans("tran_id").ToString.Trim & " and id = " & mint_MemID.ToString
                    drt_SourceItemTransactions = From row As DataRow In mobj_SourceTable_InvoiceLineItem.Rows Where row("tran_id").ToString.Trim = mint_TrandID.ToString AndAlso row("id").ToString.Trim = mint_MemID.ToString Select row
                Else
                    Dim strSelect7 As String = "tran_id = " & objrow_SourceTrans("tran_id").ToString.Trim & " and rep_id = " & mint_RepID.ToString
                    drt_SourceItemTransactions = From row As DataRow In mobj_SourceTable_InvoiceLineItem.Rows Where row("tran_id").ToString.Trim = mint_TrandID.ToString AndAlso row("rep_id").ToString.Trim = mint_RepID.ToString Select row
                End If


                'there will be more than one line item/invoice.
                For Each objrow_SourceItem In drt_SourceItemTransactions

                    ' One destination line item is built for each matching trid row.
                    dr_NewInvoiceLineItem = mobj_DestTable_InvoiceLineItems.NewInvoiceLineItemRow

                    'set/reset amount
                    dbl_TotalAmountPaidForLineItem = 0

                    ' The ID comes from the shared counter. The counter advances only when the row
                    ' is added, so a dropped row's ID is reused by the next line item.
                    dr_NewInvoiceLineItem.LineItemID = mint_LineItemID
                    ' Options stores a fixed prefix plus the source trid_id, which ties each
                    ' destination line item back to its source row.
                    dr_NewInvoiceLineItem.Options = "EVLEVIA trid_id " & objrow_SourceItem("trid_id").ToString.Trim
                    dr_NewInvoiceLineItem.InvoiceNum = dr_NewInvoice.InvoiceNum

                    ' use function from source as item and get associated revenue system number
                    ' if no function; we could have no function but an item_no, if no item_no;
                    ' we should have a acctcode.
                    If Not String.IsNullOrWhiteSpace(objrow_SourceItem("function")) Then
                        ' The item code is taken from function first, then item_no, then acctcode.
                        ' The chosen value, together with gl_acct and gl_acrl, goes to
                        ' GetRevenueItemNum to get the destination item number.
                        dr_NewInvoiceLineItem.Item = objrow_SourceItem("function").ToString.Trim
                        dr_NewInvoiceLineItem.ItemNum = GetRevenueItemNum(objrow_SourceItem("function"), objrow_SourceItem("gl_acct"), objrow_SourceItem("gl_acrl"))
                    ElseIf Not String.IsNullOrWhiteSpace(objrow_SourceItem("item_no")) Then
                        dr_NewInvoiceLineItem.Item = objrow_SourceItem("item_no").ToString.Trim
                        dr_NewInvoiceLineItem.ItemNum = GetRevenueItemNum(objrow_SourceItem("item_no"), objrow_SourceItem("gl_acct"), objrow_SourceItem("gl_acrl"))
                    Else
                        dr_NewInvoiceLineItem.Item = objrow_SourceItem("acctcode").ToString.Trim
                        dr_NewInvoiceLineItem.ItemNum = GetRevenueItemNum(objrow_SourceItem("acctcode"), objrow_SourceItem("gl_acct"), objrow_SourceItem("gl_acrl"))
                    End If

                    dr_NewInvoiceLineItem.Descr = objrow_SourceItem("descript").ToString.Trim
                    ' Amount and UnitPrice are the same and quantity is 1, so each trid becomes a
                    ' single unit.
                    dr_NewInvoiceLineItem.Amount = CDbl(objrow_SourceItem("tridamount"))
                    dr_NewInvoiceLineItem.UnitPrice = CDbl(objrow_SourceItem("tridamount"))
                    dr_NewInvoiceLineItem.Quantity = 1

                    ' get the part_id from trid
                    dr_NewInvoiceLineItem.EventSignUpID = CInt(IFNull(objrow_SourceItem("part_id"), 0))

                    ' Line item dates all derive from the invoice date, and the service period is
                    ' that one day.
                    dr_NewInvoiceLineItem.ApplyDate = dr_NewInvoice.InvoiceDate

                    dr_NewInvoiceLineItem.ServicePeriod_StartPeriod = dr_NewInvoiceLineItem.ApplyDate
                    dr_NewInvoiceLineItem.ServicePeriod_EndPeriod = dr_NewInvoiceLineItem.ApplyDate

                    dr_NewInvoiceLineItem.DateCreated = Date.Now
                    dr_NewInvoiceLineItem.DateChanged = Date.Now
                    dr_NewInvoiceLineItem.ChangedBy = "wc conversion"

                    'get Total amount that line item has been paid thus far.
                    dbl_TotalAmountPaidForLineItem = dr_NewInvoiceLineItem.Amount

                    'set lineitem - user who last changed invoice code
                    If Not String.IsNullOrWhiteSpace(objrow_SourceTrans("initials")) Then

                        ' The initials come from the transaction, not the line item, so every line
                        ' of an invoice gets the same seller.
                        Dim strInitials = objrow_SourceTrans("initials").ToString.Trim

                        If strInitials.Length > 0 Then
                            ' Looks for a user whose initials match and whose guid is the empty
                            ' string. The first match wins.
                            Dim strUsername As String = (From row As DataRow In mobj_SourceTable_Users.Rows Where row("initials") = strInitials And row("guid") = "" Select row("username")).FirstOrDefault()


                            ' SoldBy is set only when a username was found, and GetUserNum turns
                            ' that username into the destination user number.
                            If strUsername <> String.Empty And Not strUsername Is Nothing Then
                                dr_NewInvoiceLineItem.SoldBy = GetUserNum(strUsername)
                            End If
                        End If
                    End If

                    ' Lines with no positive amount are not added and do not use up an ID.
                    If dr_NewInvoiceLineItem.Amount > 0 Then      ' kill trans with no amount.
                        mobj_DestTable_InvoiceLineItems.Rows.Add(dr_NewInvoiceLineItem)
                        mint_LineItemID = mint_LineItemID + 1
                    End If

                    ' trdl is loaded once for all line items. The query keeps only amounts above
                    ' zero and below the fixed upper bound in its where clause.
                    If mobj_SourceTable_InvoicePayments.Rows.Count < 1 Then
                        Dim dad_invoicepayments As OleDbDataAdapter = GetSourceDataAdapter()

                        ' set a select command that fills the source table.
                        dad_invoicepayments.SelectCommand.CommandText = "select trdl_id, amount, refno, datepay, trid_id, gl_acct, gl_db_acct, tran_id_cr from trdl where amount > 0 and amount < 7034716171"

                        ' get the info
                        dad_invoicepayments.Fill(mobj_SourceTable_InvoicePayments)
                        dad_invoicepayments.Dispose()
                    End If

                    ' trid_id is the key that ties payment rows to this line item.
                    Dim intLineItemID = CInt(objrow_SourceItem("trid_id").ToString.Trim)

                    ' A trimmed string is compared with an integer here, which relies on Visual
                    ' Basic converting the operands.
                    Dim drt_SourceInvoicePayments = (From row As DataRow In mobj_SourceTable_InvoicePayments.Rows Where row("trid_id").ToString().Trim() = intLineItemID Select row)

                    ' Payments are applied in table order and capped by what remains on the line.
                    ' For a line of 100 with payments of 60 and 70, the rows become 60 and 40, and
                    ' any further payment is skipped once nothing remains.
                    For Each objrow_SourceInvoicePayment In drt_SourceInvoicePayments
                        If dbl_TotalAmountPaidForLineItem > 0 Then
                            Dim dr_NewInvoicePayment As dsInvoicePayments.InvoicePaymentsRow
                            dr_NewInvoicePayment = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow

                            Dim dr_NewPaymentHeader As dsPaymentHeader.PaymentHeaderRow
                            dr_NewPaymentHeader = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow

                            ' The payment ID comes from the shared counter and is reused as
                            ' PaymentHeaderID, giving each payment its own header.
                            dr_NewInvoicePayment.PaymentID = mint_PaymentID
                            dr_NewInvoicePayment.Refno = objrow_SourceInvoicePayment("refno").ToString.Trim

                            dr_NewInvoicePayment.PaymentHeaderID = dr_NewInvoicePayment.PaymentID
                            Dim EVLEVIAPayType As New WC_NameValueValue

                            ' When duplicate revenue items are allowed, the payment type comes
                            ' from the debit and credit GL accounts. Otherwise it comes from the
                            ' payment name found through tran_id_cr.
                            If mbol_AllowDuplicateRevenueItems Then
                                EVLEVIAPayType = GetPaymentType(objrow_SourceInvoicePayment("gl_db_acct").ToString.Trim, objrow_SourceInvoicePayment("gl_acct").ToString.Trim)
                                dr_NewInvoicePayment.PaymentTypeID = CInt(EVLEVIAPayType.Value1)
                                dr_NewInvoicePayment.PaymentType = CStr(EVLEVIAPayType.Value2)
                            Else
                                'use this because they do not use duplicate deposit accounts.
                                EVLEVIAPayType = GetPaymentType(GetPaymentNameFromTranID(CInt(objrow_SourceInvoicePayment("tran_id_cr").ToString.Trim)))
                                dr_NewInvoicePayment.PaymentTypeID = CInt(EVLEVIAPayType.Value1)
                                dr_NewInvoicePayment.PaymentType = CStr(EVLEVIAPayType.Value2)
                            End If

                            ' A payment inherits the profile of its invoice.
                            dr_NewInvoicePayment.ProfileID = dr_NewInvoice.ProfileID

                            ' Caps the payment at the amount still unpaid on the line.
                            If objrow_SourceInvoicePayment("amount") > dbl_TotalAmountPaidForLineItem Then
                                dr_NewInvoicePayment.Amount = dbl_TotalAmountPaidForLineItem
                            Else
                                dr_NewInvoicePayment.Amount = CDbl(objrow_SourceInvoicePayment("amount"))
                            End If

                            ' Reducing the remaining amount is what stops later payments once the
                            ' line is covered.
                            dbl_TotalAmountPaidForLineItem = dbl_TotalAmountPaidForLineItem - dr_NewInvoicePayment.Amount

                            dr_NewInvoicePayment.InvoiceNumber = dr_NewInvoice.InvoiceNum
                            ' Links the payment to the line item ID assigned above.
                            dr_NewInvoicePayment.InvoiceLineItemID = dr_NewInvoiceLineItem.LineItemID

                            ' CheckDate receives the line item's apply date to use as its
                            ' fallback.
                            dr_NewInvoicePayment.PaymentDate = CheckDate(objrow_SourceInvoicePayment("datepay"), dr_NewInvoiceLineItem.ApplyDate)
                            dr_NewInvoicePayment.ApplyDate = dr_NewInvoicePayment.PaymentDate

                            dr_NewInvoicePayment.DateCreated = Date.Now
                            dr_NewInvoicePayment.DateChanged = Date.Now
                            dr_NewInvoicePayment.ChangedBy = "wc conversion"

                            'payment header WebTrans
                            dr_NewPaymentHeader.PaymentHeaderID = dr_NewInvoicePayment.PaymentHeaderID
                            ' The header mirrors the payment's type, profile, amount and dates.
                            dr_NewPaymentHeader.PaymentTypeID = CInt(EVLEVIAPayType.Value1)
                            dr_NewPaymentHeader.ProfileID = dr_NewInvoice.ProfileID
                            dr_NewPaymentHeader.Amount = dr_NewInvoicePayment.Amount
                            dr_NewPaymentHeader.PaymentDate = dr_NewInvoicePayment.PaymentDate
                            dr_NewPaymentHeader.ApplyDate = dr_NewPaymentHeader.PaymentDate
                            dr_NewPaymentHeader.DateCreated = Date.Now
                            dr_NewPaymentHeader.DateChanged = Date.Now
                            dr_NewPaymentHeader.ChangedBy = "wc conversion"

                            ' The payment and its header are added together, and the counter
                            ' advances only then, so payment and header IDs stay paired and
                            ' contiguous.
                            If dr_NewInvoicePayment.Amount > 0 Then
                                mobj_DestTable_InvoicePayments.Rows.Add(dr_NewInvoicePayment)
                                mobj_DestTable_PaymentHeader.Rows.Add(dr_NewPaymentHeader)
                                mint_PaymentID = mint_PaymentID + 1
                            End If
                        End If
                    Next objrow_SourceInvoicePayment
                Next objrow_SourceItem
            End If
        Next objrow_SourceTrans
    End Sub

End Class
