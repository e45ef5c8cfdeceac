Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports ElsaRo
Imports SyvaLio

Partial Public Class frmOptionaRevItemModifyInvoice
    Inherits System.Windows.Forms.Form

    Private Sub cmdModify_Click(sender As Object, e As EventArgs) Handles cmdModify.Click
        Try

            If MessageBox.Show("Are you sure you want to modify this Invoice?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If Not IncludePaymentsInModification Then

                    'Regardless of any selected rev item changes, pass the proposed update flag and let invoice logic flow through to AR if needed
                    mobj_WebClient.Revenue.UpdateInvoice(mobj_ProposedInvoice, True)

                Else

                    'Update the payments as well as invoice
                    'Some data has payments that were added prior to setting the linkage to the order line item.
                    'To handle this we need to gather all the meta data for the original item, such as paymentheaderid, paymethodid etc.
                    'If payments were set up against invoices without line item level info (i.e. duplicate rows in payments table
                    'featuring same payment reference and different rev items), then this code will fix things
                    For Each li As TeltaTia.WC_InvoiceLineItem In mobj_ProposedInvoice.InvoiceLineItems
                        ' Payments are rebuilt only from the original invoice, so anything already
                        ' on the proposed line is dropped.
                        li.InvoicePayments.Clear()
                        Dim lbln_paymentFound As Boolean = False
                        Dim lint_paymentHeaderId = 0
                        Dim lint_paymentTypeId = 0
                        Dim ldt_invoiceDate As DateTime = Date.Today
                        Dim lint_profileID As Integer = 0
                        For Each l As TeltaTia.WC_InvoiceLineItem In mobj_Invoice.InvoiceLineItems

                            For Each p As TeltaTia.WC_InvoicePayment In l.InvoicePayments
                                ' Defaults come from the first payment found anywhere on the
                                ' original invoice. They are only used if this line gets a new
                                ' payment. If the original invoice has no payments at all, header
                                ' and type stay 0 and the date stays today.
                                If lint_paymentHeaderId <= 0 Then lint_paymentHeaderId = p.PaymentHeaderID
                                ' This is reassigned on every payment, so the line's own
                                ' PaymentTypeIdToUse wins when positive. Otherwise the type of the
                                ' last payment scanned is used.
                                lint_paymentTypeId = li.PaymentTypeIdToUse
                                If lint_paymentTypeId <= 0 Then lint_paymentTypeId = p.PaymentTypeID
                                ' Date.Today serves as the "not yet set" marker for the date.
                                If ldt_invoiceDate = Date.Today Then ldt_invoiceDate = p.PaymentDate
                                If lint_profileID <= 0 Then lint_profileID = mobj_Invoice.ProfileID

                                If p.InvoiceLineItemID = li.LineItemID Then
                                    Dim ldec_totalAdjAmount As Decimal = Nothing
                                    If li.Adjustments IsNot Nothing Then
                                        If li.Adjustments.Any() Then
                                            ldec_totalAdjAmount = li.Adjustments.Sum(Function(adj) adj.AdjustmentAmount)
                                        End If
                                    End If
                                    ' Reused payments carry the line amount plus all its
                                    ' adjustments. For example, 100 with adjustments -15 and 5
                                    ' gives 90. Nothing in Decimal is 0, so no adjustments adds
                                    ' nothing.
                                    p.Amount = li.Amount + ldec_totalAdjAmount

                                    li.InvoicePayments.Add(p)
                                    lbln_paymentFound = True
                                End If

                            Next

                        Next

                        If Not lbln_paymentFound Then
                            'The payment has to be created here because the payment was never set against the order line item in the original
                            'solution, just set against the invoice and rev item.
                            Dim lobjPayment As New TeltaTia.WC_InvoicePayment
                            lobjPayment.InvoiceLineItemID = li.LineItemID
                            ' A new payment takes the bare line amount, without adjustments.
                            lobjPayment.Amount = li.Amount
                            lobjPayment.PaymentHeaderID = lint_paymentHeaderId
                            lobjPayment.PaymentTypeID = lint_paymentTypeId
                            lobjPayment.PaymentDate = ldt_invoiceDate
                            lobjPayment.ApplyDate = ldt_invoiceDate
                            lobjPayment.ProfileID = lint_profileID
                            li.InvoicePayments.Add(lobjPayment)

                        End If

                    Next

                    'Update Invoice plus payment
                    mobj_WebClient.Revenue.UpdateInvoiceAndPayments(mobj_ProposedInvoice)

                End If

                MessageBox.Show("Invoice Modified", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting DialogResult closes a dialog shown with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ' On failure the dialog stays open and DialogResult is not set.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgOptions_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgOptions.CellBeginEdit
        ' Any cell edit enables update.
        btnUpdate.Enabled = True
    End Sub

End Class
