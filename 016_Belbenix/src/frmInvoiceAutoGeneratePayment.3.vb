' Turns selected invoice grid rows into payment records inside a caller-supplied SQL transaction,
' and keeps the payment-type choice in step with the chosen accounting package. For each invoice,
' one invoice payment is written per line item, and a card payment record can be written for the
' invoice's total. Both kinds of record share the form's current payment header ID. The list
' handlers rebuild the payment-type list when the package changes. They also keep at most one
' payment type checked, mirroring that choice into the Selected column of mdt_PaymentTypes.
Imports BelreNo
Partial Public Class frmInvoiceAutoGeneratePayment
    Inherits WC_WindowsForm


    Private Sub CreateInvoicePayment(ByVal row As Xceed.Grid.DataRow, TransactionObject As SqlClient.SqlTransaction, intPaymentTypeID As Integer)
        Try
            ' The dataset is reused for every invoice, so it is cleared first to keep the previous
            ' invoice's line items from being paid again.
            DsInvoiceLineItem1.Clear()
            Me.daInvoiceLineItem.SelectCommand.CommandText = " Select RevenueItems.ItemName, ISNULL(Users.Username, '') as Username, InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum, InvoiceLineItem.Item, InvoiceLineItem.ItemNum, InvoiceLineItem.UnitPrice, InvoiceLineItem.Quantity, InvoiceLineItem.BasePrice , InvoiceLineItem.FlatFee , InvoiceLineItem.Descr, InvoiceLineItem.Amount, InvoiceLineItem.Taxable, InvoiceLineItem.Options, InvoiceLineItem.DateCreated, InvoiceLineItem.DateChanged, InvoiceLineItem.ChangedBy, InvoiceLineItem.SoldBy, InvoiceLineItem.ApplyDate, InvoiceLineItem.ServicePeriod_StartPeriod, InvoiceLineItem.ServicePeriod_EndPeriod, InvoiceLineItem.CommissionPercent, InvoiceLineItem.CommissionAmount, InvoiceLineItem.EventSignUpID, InvoiceLineItem.BillingID, InvoiceLineItem.PledgeID, InvoiceLineItem.ProjectID, InvoiceLineItem.eCommerceItemID, InvoiceLineItem.Posted, InvoiceLineItem.DatePosted, InvoiceLineItem.Batch_Creation, InvoiceLineItem.Batch_Posting, InvoiceLineItem.PostedBy, InvoiceLineItem.SalesID From InvoiceLineItem Left Outer Join revenueItems ON InvoiceLineiTem.ItemNum = RevenueItems.ItemNum Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum Where InvoiceNum = @InvoiceNum"
            ' The adapter is shared across calls, so old parameters are removed first; otherwise a
            ' second @InvoiceNum would be added.
            Me.daInvoiceLineItem.SelectCommand.Parameters.Clear()
            Me.daInvoiceLineItem.SelectCommand.Parameters.AddWithValue("@InvoiceNum", row.Cells.Item("InvoiceNum").Value)

            ' The connection has an open transaction, so the select must enlist in it or SqlClient
            ' rejects the command.
            Me.daInvoiceLineItem.SelectCommand.Transaction = TransactionObject
            Me.daInvoiceLineItem.Fill(Me.DsInvoiceLineItem1)
            Dim drLineItem As dsInvoiceLineItem.InvoiceLineItemRow
            ' Each line item gets its own payment for its full Amount, so an invoice with three
            ' lines yields three payment rows. An invoice with no lines yields none.
            For Each drLineItem In DsInvoiceLineItem1.Tables(0).Rows
                Dim ipmt As New IG_InvoicePayment

                ipmt.PaymentHeaderID = mint_PaymentHeaderID
                ipmt.Amount = CType(drLineItem.Amount, Double)
                ipmt.PaymentDate = dtePaymentDate.Value.ToShortDateString
                ipmt.DateChanged = DateTime.Now.ToString
                ipmt.DateCreated = DateTime.Now.ToString
                ipmt.InvoiceNum = CType(row.Cells.Item("InvoiceNum").Value, Integer)
                ipmt.InvoiceLineItemID = drLineItem.LineItemID
                ipmt.Notes = ""
                ipmt.PaymentTypeID = intPaymentTypeID
                ' Looks up the display name for the type ID; if several rows share the ID, the
                ' last match wins. If none match, PaymentType is left unassigned.
                For Each row1 As DataRow In mdt_PaymentTypes.Rows
                    If CType(row1.Item("PaymentTypeID"), Integer) = intPaymentTypeID Then
                        ipmt.PaymentType = CType(row1.Item("PaymentType"), String).ToString
                    End If
                Next
                ipmt.PaymentSource = ddPaymentSource.Text

                ipmt.Refno = ""
                ipmt.ProfileID = CType(row.Cells.Item("ProfileID").Value, Integer)
                ipmt.CheckNum = ""

                ipmt.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

                ipmt.CreditCardNumber = ""
                ipmt.ValidThrough = ""
                ipmt.NameOnCard = ""
                ipmt.BillingAddress1 = ""
                ipmt.BillingAddress2 = ""
                ipmt.BillingCity = ""
                ipmt.BillingState = ""
                ipmt.BillingZip = ""
                ipmt.BillingZipExt = ""
                ipmt.PIN = ""
                ipmt.PhoneNum = ""
                ipmt.BatchCreation = ""
                ipmt.BatchPosting = ""
                ipmt.ApplyDate = dteApplyDate.Value.ToString
                ipmt.AppliedFromUnappliedPaymentID = 0
                ' The insert uses the same connection and transaction, so it commits or rolls back
                ' with the rest of the batch.
                ipmt.InsertInvoicePayment(Me.SqlConnection1, TransactionObject)
            Next drLineItem
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub CreateCCPayment(ByVal row As Xceed.Grid.DataRow, TransactionObject As SqlClient.SqlTransaction)
        Try
            Dim ccPayment As New IG_CCPayment

            ccPayment.Address1 = ""
            ccPayment.Address2 = ""
            ' A single record covers the invoice's whole TotalCost rather than one record per line
            ' item.
            ccPayment.Amount = CType(row.Cells.Item("TotalCost").Value, Decimal)
            ccPayment.BillingZip = ""
            ccPayment.CardNum = ""
            ccPayment.CardType = ""
            ccPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            ccPayment.City = ""
            ccPayment.Country = ""
            ccPayment.DateChanged = DateTime.Now.ToString
            ccPayment.DateCreated = DateTime.Now.ToString
            ccPayment.NameOnCard = ""
            ccPayment.Notes = "Payment record created using mass payment creation menu option."
            ccPayment.PaymentDate = dtePaymentDate.Value.ToShortDateString
            ccPayment.PaymentHeaderID = mint_PaymentHeaderID
            ccPayment.PhoneNum = ""
            ccPayment.PIN = ""
            ccPayment.ProfileID = CType(row.Cells.Item("ProfileID").Value, Integer)
            ccPayment.State = ""
            ccPayment.ValidThrough = ""
            ccPayment.ZipExt = ""
            ccPayment.TransactionResult = "Payment processed outside of SyvaTix."
            ' The card fields are blank and Processed is set, so the record stands as an already
            ' completed payment with nothing left to charge.
            ccPayment.Processed = 1
            ccPayment.InsertCCPayment(Me.SqlConnection1, TransactionObject)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ddAccountingPackage_SelectedIndexChanged(sender As Object, e As EventArgs)
        If mbol_InitialLoad = False Then
        End If
    End Sub

    Private Sub lstAccountingPackage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAccountingPackage.SelectedIndexChanged
        ' A SelectedIndex of -1 means nothing is selected, so no package is read.
        If lstAccountingPackage.SelectedIndex >= 0 Then
            ' Changes during the initial load are ignored, so the list is rebuilt only for user
            ' changes.
            If mbol_InitialLoad = False Then
                chklstPaymentType.Items.Clear()
                GetPaymentTypesFromSelectedAccoutingPackage()
            End If
        End If
    End Sub
    Private Sub chklstPaymentType_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles chklstPaymentType.ItemCheck
        ' The flag is cleared while this handler unchecks other items, so the ItemCheck events
        ' those calls raise are skipped instead of re-entering.
        If mbol_InitialLoop = True Then
            Try
                If chklstPaymentType.SelectedItems.Count > 0 Then
                    ' List items are "name|ID" text, so element 1, trimmed, is the ID; for "Cash |
                    ' 3" that gives "3". A missing "|" throws and reaches the error handler.
                    Dim str As String() = chklstPaymentType.SelectedItem.ToString().Split("|".ToCharArray())

                    Dim strAP As String() = lstAccountingPackage.SelectedItem.ToString.Split("|".ToCharArray())
                    For Each dr As DataRow In mdt_PaymentTypes.Rows()
                        ' Only rows of the selected accounting package are touched. In that
                        ' package the chosen type is marked and every other type is cleared.
                        If strAP(1).Trim.ToString = dr.Item("AccountingPackageID").ToString Then
                            If str(1).Trim.ToString = dr.Item("PaymentTypeID").ToString Then
                                ' ItemCheck fires before the check state changes, so the new state
                                ' comes from e.NewValue and not from the list.
                                If e.NewValue = CheckState.Checked Then
                                    dr.Item("Selected") = 1
                                ElseIf e.NewValue = CheckState.Unchecked Then
                                    dr.Item("Selected") = 0
                                End If
                            Else
                                dr.Item("Selected") = 0
                            End If
                        End If
                    Next
                    ' CheckedIndices still holds the old state here, so every previously checked
                    ' item other than the selected one is unchecked, leaving a single choice.
                    For Each x As Integer In chklstPaymentType.CheckedIndices
                        mbol_InitialLoop = False
                        If chklstPaymentType.SelectedIndex = x Then
                        Else
                            chklstPaymentType.SetItemChecked(x, False)
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Failures are logged with the user, database and form name before the message is
                ' shown.
                Dim err As New IG_Error

                err.ErrorDate = DateTime.Now.ToString
                err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace
                err.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    err.InnerException = ex.InnerException.ToString()
                End If
                err.FormName = Me.Name
                err.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The flag is restored even after an error, so later user clicks are handled
                ' again.
                mbol_InitialLoop = True
            End Try
        End If
    End Sub
End Class
