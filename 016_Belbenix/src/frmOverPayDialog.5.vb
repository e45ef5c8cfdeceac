' Turns an overpayment into new invoice line items. AddNewLineItem stages rows in the
' DsInvoiceLineItem1 dataset, and GetLineItemAmountRemainingToDisplay puts the amount still
' unallocated into txtAmount after each add or removal. ValidateLineItemTotals checks the staged
' total against mdec_UnappliedAmount. CreateNewLineItem writes each staged row, plus a payment
' header and an invoice payment linked to it, inside one transaction on SqlConnection1. The cancel
' button and the closing handler keep the dialog open while card details are present and no
' overpayment action is chosen.
Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmOverPayDialog
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Returns True only after every staged row is committed. It returns False when the user
    ''' declines the prompt, or when any insert fails; in that case the error is recorded and the
    ''' transaction rolled back, so no row from this batch remains. With zero staged rows it still
    ''' commits and reports success.
    ''' </summary>
    Private Function CreateNewLineItem() As Boolean
        If MessageBox.Show("Are you sure you want to add a New Line Item and Payment to Invoice Number " + mint_InvoiceNum.ToString + "?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Try
                SqlConnection1.Open()
                ' All three inserts for every row go through this one transaction, so the single
                ' commit after the loop makes the whole set land together or not at all.
                Dim mobj_Transaction As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim mobj_Batch As New IG_Batch
                    ' Copied once so every line item and payment written in the loop points at the
                    ' same invoice.
                    Dim l_InvoiceNum As Integer = mint_InvoiceNum
                    For Each myRow As dsInvoiceLineItem.InvoiceLineItemRow In DsInvoiceLineItem1.Tables(0).Rows
                        'create new line items
                        Dim mobj_InvoiceLineItem As New IG_InvoiceLineItem
                        With mobj_InvoiceLineItem
                            .Amount = myRow.Amount
                            .BasePrice = myRow.BasePrice
                            .Descr = myRow.Descr
                            .FlatFee = myRow.FlatFee
                            .InvoiceNum = l_InvoiceNum
                            .ItemName = myRow.ItemName
                            .ItemNum = myRow.ItemNum
                            .Options = myRow.Options
                            .Quantity = myRow.Quantity
                            .Taxable = myRow.Taxable
                            .UnitPrice = myRow.UnitPrice
                            ' Dates are passed as short date strings, so any time of day on the
                            ' staged row is not carried over.
                            .ServicePeriod_EndDate = myRow.ServicePeriod_EndPeriod.ToShortDateString
                            .ServicePeriod_StartDate = myRow.ServicePeriod_StartPeriod.ToShortDateString
                            .SoldBy = myRow.SoldBy
                            .ApplyDate = myRow.ApplyDate.ToShortDateString
                            .ChangedBy = myRow.ChangedBy
                            .CommissionAmount = myRow.CommissionAmount
                            .CommissionPercent = myRow.CommissionPercent
                            .DateChanged = DateTime.Now.ToString
                            .DateCreated = DateTime.Now.ToString
                            .EventSignUpID = myRow.EventSignUpID
                            ' The invoice payment further down takes its InvoiceLineItemID from
                            ' this object's LineItemNum after this call, so this insert must run
                            ' first.
                            .InsertInvoiceLineItem(SqlConnection1, mobj_Transaction, False)

                            'create payment record associated
                            Dim mobj_PaymentHeader As New IG_PaymentHeader
                            With mobj_PaymentHeader
                                ' Each staged line item gets its own payment header for exactly
                                ' its amount. For example, rows of 30 and 20 produce two headers
                                ' of 30 and 20, totalling 50.
                                .Amount = mobj_InvoiceLineItem.Amount
                                ' Every text value taken from the payment object has all single
                                ' quotes removed before it is stored, here and in the invoice
                                ' payment below.
                                .PaymentDate = Replace(mobj_PaymentObject.PaymentDate, "'", "")
                                .DateChanged = DateTime.Now.ToString
                                .DateCreated = DateTime.Now.ToString
                                .Notes = Replace(mobj_PaymentObject.Notes, "'", "")
                                .PaymentTypeID = mobj_PaymentObject.PaymentTypeID
                                .Refno = Replace(mobj_PaymentObject.Refno, "'", "")
                                .ProfileID = (mobj_PaymentObject.ProfileID)
                                .CheckNum = Replace(mobj_PaymentObject.CheckNum, "'", "")
                                .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                .CreditCardNumber = Replace(mobj_PaymentObject.CreditCardNumber, "'", "")
                                .ValidThrough = Replace(mobj_PaymentObject.ValidThrough, "'", "")
                                .NameOnCard = Replace(mobj_PaymentObject.NameOnCard, "'", "")
                                .BillingAddress1 = Replace(mobj_PaymentObject.BillingAddress1, "'", "")
                                .BillingAddress2 = Replace(mobj_PaymentObject.BillingAddress2, "'", "")
                                .BillingCity = Replace(mobj_PaymentObject.BillingCity, "'", "")
                                .BillingState = Replace(mobj_PaymentObject.BillingState, "'", "")
                                .BillingZip = Replace(mobj_PaymentObject.BillingZip, "'", "")
                                .BillingZipExt = Replace(mobj_PaymentObject.BillingZipExt, "'", "")
                                .PIN = Replace(mobj_PaymentObject.PIN, "'", "")
                                .PhoneNum = Replace(mobj_PaymentObject.PhoneNum, "'", "")
                                .PaymentSource = Replace(mobj_PaymentObject.PaymentSource, "'", "")
                                ' A batch number for the current year is requested once per staged
                                ' row, not once for the whole loop.
                                .BatchCreation = mobj_Batch.GetBatchNumber(DateTime.Now.Year)
                                .BatchPosting = ""
                                .ApplyDate = Replace(mobj_PaymentObject.ApplyDate, "'", "")
                                .TypeOfCard = Replace(mobj_PaymentObject.TypeOfCard, "'", "")
                                .InsertPaymentHeader(SqlConnection1, mobj_Transaction)
                                ' Read right after InsertPaymentHeader so the invoice payment
                                ' links to the header just written.
                                Dim l_PaymentID As Integer = .PaymentHeaderID

                                'now create the invoice payment record
                                Dim mobj_InvoicePayment As New IG_InvoicePayment
                                With mobj_InvoicePayment
                                    .PaymentHeaderID = l_PaymentID
                                    .Amount = mobj_InvoiceLineItem.Amount
                                    .PaymentDate = Replace(mobj_PaymentObject.PaymentDate, "'", "")
                                    .DateChanged = DateTime.Now.ToString
                                    .DateCreated = DateTime.Now.ToString
                                    .InvoiceNum = l_InvoiceNum
                                    .InvoiceLineItemID = mobj_InvoiceLineItem.LineItemNum
                                    .Notes = Replace(mobj_PaymentObject.Notes, "'", "")
                                    .PaymentTypeID = mobj_PaymentObject.PaymentTypeID
                                    .PaymentType = ddPaymentType.Text
                                    .Refno = Replace(mobj_PaymentObject.Refno, "'", "")
                                    .ProfileID = (mobj_PaymentObject.ProfileID)
                                    .CheckNum = Replace(mobj_PaymentObject.CheckNum, "'", "")
                                    .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                    .CreditCardNumber = Replace(mobj_PaymentObject.CreditCardNumber, "'", "")
                                    .ValidThrough = Replace(mobj_PaymentObject.ValidThrough, "'", "")
                                    .NameOnCard = Replace(mobj_PaymentObject.NameOnCard, "'", "")
                                    .BillingAddress1 = Replace(mobj_PaymentObject.BillingAddress1, "'", "")
                                    .BillingAddress2 = Replace(mobj_PaymentObject.BillingAddress2, "'", "")
                                    .BillingCity = Replace(mobj_PaymentObject.BillingCity, "'", "")
                                    .BillingState = Replace(mobj_PaymentObject.BillingState, "'", "")
                                    .BillingZip = Replace(mobj_PaymentObject.BillingZip, "'", "")
                                    .BillingZipExt = Replace(mobj_PaymentObject.BillingZipExt, "'", "")
                                    .PIN = Replace(mobj_PaymentObject.PIN, "'", "")
                                    .PhoneNum = Replace(mobj_PaymentObject.PhoneNum, "'", "")
                                    .PaymentSource = Replace(mobj_PaymentObject.PaymentSource, "'", "")
                                    ' Reuses the header's batch value so both records for a row
                                    ' carry the same batch.
                                    .BatchCreation = Replace(mobj_PaymentHeader.BatchCreation, "'", "")
                                    .BatchPosting = ""
                                    .ApplyDate = Replace(mobj_PaymentObject.ApplyDate, "'", "")
                                    .AppliedFromUnappliedPaymentID = 0
                                    .InsertInvoicePayment(SqlConnection1, mobj_Transaction)
                                End With
                            End With
                        End With
                    Next
                    ' Reached only when every row's three inserts succeeded; any exception skips
                    ' straight to the rollback.
                    mobj_Transaction.Commit()
                    MessageBox.Show("Invoice Line Item and Payment Record Created", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                Catch ex As Exception
                    'log the error
                    Dim objError As New IG_Error
                    With objError
                        .ErrorDate = Date.Now.ToString
                        .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                        .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                        .StackTrace = ex.StackTrace
                        .ErrorMessage = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            .InnerException = ex.InnerException.ToString
                        End If
                        .FormName = Me.Name
                        .RecordError()
                    End With
                    ' The error is recorded first, then the rollback runs, and False tells the
                    ' caller nothing was saved.
                    Call IG_SQLTransaction.RollBackTransaction(mobj_Transaction, ex)
                    Return False
                Finally
                    ' Runs on both paths, including after the Return True above, so the connection
                    ' is closed whether the commit or the rollback happened.
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
            Catch ex As Exception
                ' The outer handler receives failures from opening the connection or beginning the
                ' transaction and passes them on to the caller.
                Throw ex
            End Try
        Else
            ' A declined confirmation opens nothing and leaves the staged rows in place.
            Return False
        End If
    End Function
    ''' <summary>
    ''' A card number longer than three characters is taken to mean the card was already charged. In
    ''' that case the dialog stays open and the user is told to pick an action; otherwise the dialog
    ''' closes with Cancel.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If (Me.PaymentObject.CreditCardNumber.ToString.Trim.Length > 3) Then
            If MessageBox.Show("The credit card has already been charged for an amount greater than the outstanding balance for this account.  You must select an overpayment action.  If you are not sure how you want to handle the overpayment, choose Create Unapplied Payment Record which can later be refunded or applied to a new Invoice.  ", "STOP!", MessageBoxButtons.OK, MessageBoxIcon.Stop) = System.Windows.Forms.DialogResult.OK Then
                'do nothing
            End If
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Handles FormClosing, so it runs on every close, including the Close call from the cancel
    ''' button. Closing is stopped only when the fix option is checked or no option is checked, and
    ''' a card number longer than three characters is present. With the unapplied payment option
    ''' checked, for example, the form always closes.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Me.rdoFix.Checked = True Or (Me.rdoInvoice.Checked = False And Me.rdoLineItem.Checked = False And Me.rdoUnappliedPayment.Checked = False)) Then
            If (Me.PaymentObject.CreditCardNumber.ToString.Trim.Length > 3) Then
                If MessageBox.Show("The credit card has already been charged for an amount greater than the outstanding balance for this account.  You must select an overpayment action.  If you are not sure how you want to handle the overpayment, choose Create Unapplied Payment Record which can later be refunded or applied to a new Invoice.  ", "STOP!", MessageBoxButtons.OK, MessageBoxIcon.Stop) = System.Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub ddItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddItemName.SelectedIndexChanged
        ' The chosen item name becomes the default description, which the user can still edit.
        txtDescr.Text = ddItemName.Text
    End Sub

    Private Sub cmdAddLineItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLineItem.Click
        AddNewLineItem()
    End Sub
    ''' <summary>
    ''' Validates and stages one line item in the dataset; nothing is written to the database here.
    ''' </summary>
    Private Sub AddNewLineItem()
        'first check to make sure we aren't trying to enter a line item amount that is 
        'greater than the remaining amount of the payment
        Dim l As Double = 0
        ' Sums the amounts already in the grid, before the new one is added.
        For Each rw As Xceed.Grid.DataRow In dgLineItems.DataRows
            l += CType(rw.Cells("Amount").Value, Double)
        Next
        Dim l_AmountRemaining As Double = Convert.ToDouble(mdec_UnappliedAmount) - l
        ' Example: unapplied amount 100, grid total 60, so 40 remains; entering 50 is rejected and
        ' the textbox is reset to the remaining amount.
        If Convert.ToDouble(CDec(txtAmount.Text)) > l_AmountRemaining Then
            MessageBox.Show("The line item amount cannot be greater than the remaining amount of " + Format(l_AmountRemaining, "c"), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GetLineItemAmountRemainingToDisplay()
            Return
        End If
        ' The zero check runs only after the amount has passed the cap check.
        If CDec(txtAmount.Text) = 0 Then
            MessageBox.Show("The line item amount cannot be 0", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call GetLineItemAmountRemainingToDisplay()
            Return
        End If
        ' One timestamp is taken so created and changed times on the new row are identical.
        Dim l_dte As DateTime = DateTime.Now
        Dim mobj_newRow As dsInvoiceLineItem.InvoiceLineItemRow = CType(DsInvoiceLineItem1.Tables(0).NewRow(), dsInvoiceLineItem.InvoiceLineItemRow)
        With mobj_newRow
            .Amount = CDec(txtAmount.Text)
            .ApplyDate = dteApplyDate.Value
            .BasePrice = 0
            .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            .CommissionAmount = CDec(txtCommissionAmount.Text)
            .CommissionPercent = CDec(txtCommissionPercent.Text)
            .DateChanged = l_dte
            .DateCreated = l_dte
            .Descr = txtDescr.Text
            .EventSignUpID = 0
            .FlatFee = 0
            .InvoiceNum = mint_InvoiceNum
            .ItemName = ddItemName.Text
            ' The item's SelectedValue is stored as the item number; this requires the drop-down's
            ' value to convert to Integer.
            .ItemNum = CType(ddItemName.SelectedValue, Integer)
            .Options = ""
            .Quantity = 1
            .ServicePeriod_EndPeriod = dteEndPeriod.Value
            .ServicePeriod_StartPeriod = dteStartPeriod.Value
            .SoldBy = CType(ddSoldBy.SelectedValue, Integer)
            .Taxable = False
            ' Quantity 1 with a unit price equal to the amount keeps quantity times unit price
            ' equal to the line amount.
            .UnitPrice = CDec(txtAmount.Text)
            .Username = WC_ApplicationManager.ApplicationInstance.WC_Username
        End With
        'add the row to the dataset
        DsInvoiceLineItem1.InvoiceLineItem.Rows.Add(mobj_newRow)
        'reset amount remaining textbox
        'calculate the line item sum
        Call GetLineItemAmountRemainingToDisplay()
    End Sub
    ''' <summary>
    ''' Shows the unapplied amount minus the sum of every staged dataset row, formatted as currency
    ''' for the current culture. For example, 100 minus rows of 60 and 25 shows 15.
    ''' </summary>
    Private Sub GetLineItemAmountRemainingToDisplay()
        Dim l As Double = 0
        For Each rw As DataRow In DsInvoiceLineItem1.Tables(0).Rows
            l += CType(rw("Amount"), Double)
        Next
        txtAmount.Text = Format((Convert.ToDouble(mdec_UnappliedAmount) - l), "c")
    End Sub
    ''' <summary>
    ''' Returns True only when the grid total equals the unapplied amount to the cent, and shows
    ''' both figures otherwise.
    ''' </summary>
    Private Function ValidateLineItemTotals() As Boolean
        Dim l As Double = 0
        For Each rw As Xceed.Grid.DataRow In dgLineItems.DataRows
            l += CType(rw.Cells("Amount").Value, Double)
        Next
        Dim d As Double = Convert.ToDouble(mdec_UnappliedAmount)
        ' Both sides are rounded to two decimals, so a floating sum such as 33.33 + 33.33 + 33.34
        ' that is not exactly 100 still matches 100.00.
        If Math.Round(l, 2) <> Math.Round(d, 2) Then
            MessageBox.Show("The total of all your line items MUST equal " + Format(mdec_UnappliedAmount, "c") + ".  They currently only equal " + Format(l, "c") + ".  Please fix this issue before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Removes only the first selected grid row, then recomputes the remaining amount and stops;
    ''' with no row selected nothing changes.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Remove the selected row.
        For Each row As Xceed.Grid.DataRow In dgLineItems.DataRows
            If row.IsSelected Then
                row.BeginEdit()
                row.Remove()
                row.EndEdit()
                Call GetLineItemAmountRemainingToDisplay()
                Return
            End If
        Next row
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub
End Class
