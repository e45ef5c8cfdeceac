' Converts invoices, their line items and the payments applied to each line item from source
' tables into destination invoice, line-item, invoice-payment and payment-header tables, for
' either one member or one rep. Each source table is filled by an OleDb query only when it arrives
' empty, so later calls reuse rows already loaded. For each selected invoice, line items are
' matched by tran_id, and for each line item, payments are matched by trid_id. The class-level
' counters mint_LineItemID and mint_PaymentID supply destination keys, and mlst_InvNo records
' invoice numbers already written so repeat calls skip them.
Imports System.Data.OleDb
Imports WelviNo


Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    Public Overridable Sub AddTransactions(intMEMID As Integer, intREPID As Integer, ByRef mobj_SourceTable_Invoices As System.Data.DataTable, ByRef mobj_SourceTable_InvoiceLineItem As System.Data.DataTable, ByRef mobj_DestTable_Invoices As dsInvoice.InvoiceDataTable, mobj_DestTable_InvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable, ByRef mobj_SourceTable_InvoicePayments As System.Data.DataTable, ByRef mobj_DestTable_InvoicePayments As dsInvoicePayments.InvoicePaymentsDataTable, ByRef mobj_SourceTable_PaymentHeader As DataTable, ByRef mobj_DestTable_PaymentHeader As dsPaymentHeader.PaymentHeaderDataTable)

        ' The source tables are ByRef and filled lazily: the query runs only while the table is
        ' empty, so callers must pass the same DataTable instances across calls to avoid
        ' re-querying. The left join keeps invoices that have no address row, and only rows with a
        ' positive inv_no and amount are loaded.
        If mobj_SourceTable_Invoices.Rows.Count < 1 Then
            Dim adp_invoice As OleDbDataAdapter = Me.GetSourceDataAdapter()
            adp_invoice.SelectCommand.CommandText = "select tran_.id, tran_.tran_id, tran_.amount as tranamount, tran_.amtrecdist, tran_.inv_no, tran_.bill_name, tran_.bill_comp, tran_.dateduepay, tran_.inv_date, tran_.dateupdate, tran_.initials, addr.address1, addr.address2, addr.city, addr.state, addr.zip, tran_.rep_id as tran_rep_id from tran_ left outer join addr on tran_.billadd_id = addr.addr_id where inv_no > 0 and tran_.amount > 0 order by tran_.tran_id"
            adp_invoice.Fill(mobj_SourceTable_Invoices)
            adp_invoice.Dispose()
        End If

        Dim q As Object
        ' Integers are used as conditions here, so any nonzero value counts as true. A member id
        ' wins over a rep id when both are given; if both are zero, an error is logged and nothing
        ' is written.
        If intMEMID Then
            ' The queries are deferred, so the filter runs only when the For Each below enumerates
            ' q.
            q = (From row As DataRow In mobj_SourceTable_Invoices.Rows() Where CInt(row("id")) = intMEMID Select row)
        ElseIf intREPID Then
            q = (From row As DataRow In mobj_SourceTable_Invoices.Rows Where CInt(row("tran_rep_id")) = intREPID Select row)
        Else
            Me.AddErrorMessage("No memID or repID passed to AddTransactions")
            Exit Sub
        End If

        Dim intProfileID As Integer = 0
        ' The profile id is looked up once per call, not once per invoice, because every row in a
        ' rep query shares the same rep.
        If intREPID Then
            intProfileID = GetProfileIDFromRepID(intREPID)
        End If

        For Each row As DataRow In q

            Dim intTranID As Integer
            Dim strInvNo As String
            Dim strInitials As String
            Dim mr_Invoice As dsInvoice.InvoiceRow = mobj_DestTable_Invoices.NewInvoiceRow

            strInvNo = row("inv_no").ToString.Trim

            ' An invoice whose trimmed number is already in mlst_InvNo is skipped. The
            ' Select(True).FirstOrDefault() pattern yields False when no number matches.
            Dim existingInvNo = From num In mlst_InvNo Where num = strInvNo
            If existingInvNo.Select(Function(num) True).FirstOrDefault() Then
                Continue For
            End If

            Me.AddMessage("Invoice Number " & CInt(row("inv_no")))

            If intMEMID Then
                ' A member id equal to mint_WebUsersSourceID is remapped to mint_WebUsersDestID;
                ' any other member id is used as the profile id unchanged.
                mr_Invoice.ProfileID = IIf(intMEMID = mint_WebUsersSourceID, mint_WebUsersDestID, intMEMID)
            Else
                mr_Invoice.ProfileID = intProfileID
            End If

            mr_Invoice.AmountPaid = CDec(row("amtrecdist"))
            mr_Invoice.InvoiceNum = row("inv_no")
            mr_Invoice.DiscountAmount = 0
            mr_Invoice.TotalCost = CDec(row("tranamount"))
            mr_Invoice.BillToName = Me.ConversionGateway.IFNull(row("bill_comp"), "").ToString.Trim
            If Not IsDBNull(row("address1")) Then
                mr_Invoice.BillToAddress1 = Me.ConversionGateway.IFNull(row("address1"), "").ToString.Trim
            End If
            If Not IsDBNull(row("address2")) Then
                mr_Invoice.BillToAddress2 = Me.ConversionGateway.IFNull(row("address2"), "").ToString.Trim
            End If
            If Not IsDBNull(row("city")) Then
                mr_Invoice.BillToCity = Me.ConversionGateway.IFNull(row("city"), "").ToString.Trim
            End If
            If Not IsDBNull(row("state")) Then
                mr_Invoice.BillToState = Me.ConversionGateway.IFNull(row("state"), "").ToString.Trim
            End If
            ' The first five characters of the trimmed zip become BillToZip, and the rest becomes
            ' the extension only when the length exceeds 6. For example, "123456789" gives "12345"
            ' and "6789"; a 6-character zip gets no extension; under 5 characters leaves both
            ' fields unset.
            If Not IsDBNull(row("zip")) Then
                If Len(row("zip").ToString().Trim()) >= 5 Then
                    mr_Invoice.BillToZip = row("zip").ToString.Trim.Substring(0, 5)
                    If Len(row("zip").ToString.Trim) > 6 Then
                        mr_Invoice.BillToZipExt = row("zip").ToString.Trim.Substring(5)
                    End If
                End If
            End If
            If Not IsDBNull(row("bill_name")) Then
                mr_Invoice.Attention = row("bill_name").ToString.Trim
            End If
            ' Invalid dates fall back to 1/1/1900. Because of the check below, an invoice with
            ' only a valid due date takes the due date as its invoice date, and one with neither
            ' valid date keeps 1/1/1900.
            If Me.ConversionGateway.IsValidDate(row("inv_date")) Then
                mr_Invoice.InvoiceDate = row("inv_date")
            Else
                mr_Invoice.InvoiceDate = CDate("1/1/1900")
            End If
            If Me.ConversionGateway.IsValidDate(row("dateduepay")) Then
                mr_Invoice.DateDue = row("dateduepay")
            Else
                mr_Invoice.DateDue = CDate("1/1/1900")
            End If
            If mr_Invoice.InvoiceDate <= CDate("1/1/1900") Then
                mr_Invoice.InvoiceDate = mr_Invoice.DateDue
            End If
            mr_Invoice.DateCreated = Date.Now
            mr_Invoice.DateChanged = Date.Now
            mr_Invoice.ChangedBy = "wc conversion"


            ' Only invoices with a positive total are added and recorded in mlst_InvNo. The line
            ' items below are still processed either way, keyed by this invoice number.
            If mr_Invoice.TotalCost > 0 Then
                mobj_DestTable_Invoices.Rows.Add(mr_Invoice)
                mlst_InvNo.Add(row("inv_no").ToString.Trim)
            End If

            ' The line-item table is loaded on the first invoice processed and holds every
            ' positive-amount trid row, not only this member's or rep's rows.
            If mobj_SourceTable_InvoiceLineItem.Rows.Count < 1 Then
                Dim adp_InvoiceLineItem As OleDbDataAdapter = Me.GetSourceDataAdapter()
                adp_InvoiceLineItem.SelectCommand.CommandText = "select trid_id, descript, acctcode, amount as tridamount, function, item_no, part_id, id, tran_id, rep_id, gl_acct, gl_acrl from trid where amount > 0"
                adp_InvoiceLineItem.Fill(mobj_SourceTable_InvoiceLineItem)
                adp_InvoiceLineItem.Dispose()
            End If

            ' The trimmed tran_id text is converted implicitly to Integer, so it must be numeric.
            intTranID = row("tran_id").ToString.Trim
            Dim strBuild As String
            Dim q2 As Object

            ' Both branches select line items by tran_id alone; the member or rep filter applies
            ' only through the parent invoice.
            If intMEMID Then
                strBuild = "tran_id = " & row("tran_id").ToString.Trim & " and id = " & intMEMID.ToString
                q2 = (From row2 As DataRow In mobj_SourceTable_InvoiceLineItem.Rows() Where CInt(row2("tran_id")) = intTranID Select row2)
            Else
                strBuild = "tran_id = " & row("tran_id").ToString.Trim & " and rep_id = " & intREPID.ToString
                q2 = (From row2 As DataRow In mobj_SourceTable_InvoiceLineItem.Rows Where CInt(row2("tran_id")) = intTranID Select row2)
            End If

            Dim mr_InvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
            Dim curLineItemAmount As Double

            For Each dr As DataRow In q2
                mr_InvoiceLineItem = mobj_DestTable_InvoiceLineItems.NewInvoiceLineItemRow
                ' curLineItemAmount holds the part of this line item not yet covered by payments,
                ' and the payment loop below draws it down.
                curLineItemAmount = 0
                ' The id is taken from the shared counter before it is known whether the row will
                ' be added, so payment rows below reference this id either way.
                mr_InvoiceLineItem.LineItemID = mint_LineItemID
                mr_InvoiceLineItem.Options = "EVLEVIA trid_id " & dr("trid_id").ToString.Trim
                mr_InvoiceLineItem.InvoiceNum = mr_Invoice.InvoiceNum
                ' The item code is taken from function first, then item_no, then acctcode. The
                ' chosen value is also passed, with both GL accounts, to GetRevenueItemNum.
                If dr("function").ToString.Trim <> "" Then
                    mr_InvoiceLineItem.Item = dr("function").ToString.Trim
                    mr_InvoiceLineItem.ItemNum = Me.GetRevenueItemNum(dr("function"), dr("gl_acct"), dr("gl_acrl"))
                ElseIf dr("item_no").ToString.Trim <> "" Then
                    mr_InvoiceLineItem.Item = dr("item_no").ToString.Trim
                    mr_InvoiceLineItem.ItemNum = Me.GetRevenueItemNum(dr("item_no"), dr("gl_acct"), dr("gl_acrl"))
                Else
                    mr_InvoiceLineItem.Item = dr("acctcode").ToString.Trim
                    mr_InvoiceLineItem.ItemNum = Me.GetRevenueItemNum(dr("acctcode"), dr("gl_acct"), dr("gl_acrl"))
                End If
                mr_InvoiceLineItem.Descr = dr("descript").ToString.Trim
                mr_InvoiceLineItem.Amount = CDbl(dr("tridamount"))
                mr_InvoiceLineItem.UnitPrice = CDbl(dr("tridamount"))
                mr_InvoiceLineItem.Quantity = 1
                ' A null part_id becomes 0.
                mr_InvoiceLineItem.EventSignUpID = Me.ConversionGateway.IFNull(dr("part_id"), 0)
                mr_InvoiceLineItem.ApplyDate = mr_Invoice.InvoiceDate
                mr_InvoiceLineItem.ServicePeriod_StartPeriod = mr_InvoiceLineItem.ApplyDate
                mr_InvoiceLineItem.ServicePeriod_EndPeriod = mr_InvoiceLineItem.ApplyDate
                mr_InvoiceLineItem.DateCreated = Date.Now
                mr_InvoiceLineItem.DateChanged = Date.Now
                mr_InvoiceLineItem.ChangedBy = "wc conversion"
                curLineItemAmount = mr_InvoiceLineItem.Amount
                ' SoldBy comes from the invoice's initials: they are matched against
                ' mobj_SourceTable_Users to get a username, which GetUserNum then maps. If no user
                ' row matches, SoldBy stays unset.
                If row("initials").ToString.Trim <> "" Then
                    strInitials = row("initials").ToString.Trim
                    If strInitials.Length > 0 Then
                        Dim username As String = (From row3 As DataRow In mobj_SourceTable_Users.Rows Where row3("initials").ToString.Trim = strInitials Select row3("username")).FirstOrDefault()
                        If username <> String.Empty And username IsNot Nothing Then
                            mr_InvoiceLineItem.SoldBy = Me.GetUserNum(username)
                        End If
                    End If
                End If
                ' The counter advances only when a row is added, so a skipped row's id is handed
                ' to the next line item.
                If mr_InvoiceLineItem.Amount > 0 Then
                    mobj_DestTable_InvoiceLineItems.Rows.Add(mr_InvoiceLineItem)
                    mint_LineItemID += 1
                End If


                Dim mr_InvoicePayments As dsInvoicePayments.InvoicePaymentsRow
                Dim mr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow
                Dim intTRID_ID As Integer
                ' The payment table is loaded once, on the first line item, with a fixed amount
                ' range in the query.
                If mobj_SourceTable_InvoicePayments.Rows.Count < 1 Then
                    Dim adp_InvoicePayments As OleDbDataAdapter = Me.GetSourceDataAdapter()
                    adp_InvoicePayments.SelectCommand.CommandText = "select trdl_id, amount, refno, datepay, trid_id, gl_acct, gl_db_acct, tran_id_cr from trdl where amount > 0 and amount < 7005550100"
                    adp_InvoicePayments.Fill(mobj_SourceTable_InvoicePayments)
                    adp_InvoicePayments.Dispose()
                End If
                intTRID_ID = dr("trid_id").ToString.Trim

                ' Payments belong to a line item through trid_id.
                Dim q4 As IEnumerable(Of DataRow) = (From row4 As DataRow In mobj_SourceTable_InvoicePayments.Rows Where CInt(row4("trid_id")) = intTRID_ID Select row4)

                For Each row4 As DataRow In q4
                    ' Payments are applied until the line item is fully covered. For example, a
                    ' 100 line item with payments of 60 and 70 gets 60, then 40 (capped), and any
                    ' further payment is skipped because the remainder is 0.
                    If curLineItemAmount > 0 Then
                        mr_InvoicePayments = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
                        mr_PaymentHeader = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow
                        mr_InvoicePayments.PaymentID = mint_PaymentID
                        mr_InvoicePayments.Refno = row4("refno").ToString.Trim
                        ' Each payment row gets its own header, sharing the payment id as the
                        ' header id.
                        mr_InvoicePayments.PaymentHeaderID = mr_InvoicePayments.PaymentID
                        Dim obj_PaymentType As New WC_NameValueValue()

                        ' With duplicate revenue items allowed, the payment type comes from the
                        ' row's GL debit and credit accounts; otherwise it comes from the payment
                        ' name looked up through tran_id_cr.
                        If Me.mbol_AllowDuplicateRevenueItems = True Then
                            obj_PaymentType = Me.GetPaymentType(row4("gl_db_acct").ToString().Trim(), row4("gl_acct").ToString().Trim())
                            mr_InvoicePayments.PaymentTypeID = obj_PaymentType.Value1
                            mr_InvoicePayments.PaymentType = obj_PaymentType.Value2
                        Else
                            obj_PaymentType = Me.GetPaymentType(Me.GetPaymentNameFromTranID(CType(row4("tran_id_cr").ToString().Trim(), Integer)))
                            mr_InvoicePayments.PaymentTypeID = obj_PaymentType.Value1
                            mr_InvoicePayments.PaymentType = obj_PaymentType.Value2
                        End If

                        mr_InvoicePayments.ProfileID = mr_Invoice.ProfileID
                        ' The raw amount is compared before conversion, and the smaller of it and
                        ' the remainder is used, so a line item is never overpaid.
                        If row4("amount") > curLineItemAmount Then
                            mr_InvoicePayments.Amount = curLineItemAmount
                        Else
                            mr_InvoicePayments.Amount = CDbl(row4("amount"))
                        End If
                        curLineItemAmount -= mr_InvoicePayments.Amount
                        mr_InvoicePayments.InvoiceNumber = mr_Invoice.InvoiceNum
                        mr_InvoicePayments.InvoiceLineItemID = mr_InvoiceLineItem.LineItemID
                        ' The line item's apply date is passed as the fallback argument when
                        ' datepay is checked.
                        mr_InvoicePayments.PaymentDate = Me.ConversionGateway.CheckDate(row4("datepay"), mr_InvoiceLineItem.ApplyDate)
                        mr_InvoicePayments.ApplyDate = mr_InvoicePayments.PaymentDate
                        mr_InvoicePayments.DateCreated = Date.Now
                        mr_InvoicePayments.DateChanged = Date.Now
                        mr_InvoicePayments.ChangedBy = "wc conversion"



                        mr_PaymentHeader.PaymentHeaderID = mr_InvoicePayments.PaymentHeaderID
                        mr_PaymentHeader.PaymentTypeID = obj_PaymentType.Value1
                        mr_PaymentHeader.ProfileID = mr_Invoice.ProfileID
                        mr_PaymentHeader.Amount = mr_InvoicePayments.Amount
                        mr_PaymentHeader.PaymentDate = mr_InvoicePayments.PaymentDate
                        mr_PaymentHeader.ApplyDate = mr_PaymentHeader.PaymentDate
                        mr_PaymentHeader.DateCreated = Date.Now
                        mr_PaymentHeader.DateChanged = Date.Now
                        mr_PaymentHeader.ChangedBy = "wc conversion"

                        ' The payment and its header are added together, and only when the capped
                        ' amount is positive. The payment id advances only then, which keeps the
                        ' header ids and payment ids aligned.
                        If mr_InvoicePayments.Amount > 0 Then
                            mobj_DestTable_InvoicePayments.Rows.Add(mr_InvoicePayments)
                            mobj_DestTable_PaymentHeader.Rows.Add(mr_PaymentHeader)
                            mint_PaymentID += 1
                        End If
                    End If
                Next
            Next

        Next

    End Sub

End Class
