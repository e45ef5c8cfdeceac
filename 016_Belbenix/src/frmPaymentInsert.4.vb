' Records a payment against the open invoice line items shown in the grid, with an optional credit
' card charge. The save handler scans rows with a payment to apply for actionable optional revenue
' items and may divert to an invoice-modification dialog first; otherwise it checks that the
' payment type's accounting package matches the chosen line items and then calls SavePayment.
' SavePayment runs its validations in order, asks for confirmation, runs the card dialog for
' credit card payment types, and handles over-payment through a separate dialog. It then writes
' the header, one invoice payment per paying row and, when creating from an unapplied payment, a
' matching negative unapplied record, all inside one SQL transaction. Form-level state read here
' includes mbol_CreateFromUnappliedPayment, mbol_CloseAfterSave, mint_SavedPaymentHeaderID and the
' mstr_CC card fields.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports Xceed.Grid
Imports Xceed.Grid.Reporting
Imports Xceed.Ftp
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports VelvoLin
Imports Belbenix_PayPoint
Imports Belbenix_ConstantContact

Partial Public Class frmPaymentInsert
    Inherits WC_WindowsForm

#Region "Events"
    ''' <summary>
    ''' Walks every grid row. The first row that has a positive payment and whose invoice leads to a
    ''' Yes decision on its optional revenue items opens the modify dialog, saves and leaves the
    ''' loop. On that path the remaining rows are not examined and the accounting package check
    ''' below is not reached.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click

        ' Holds the line item IDs that are nonzero and have a positive payment.
        ' AccountingPackagesMatch compares them with the selected payment type.
        Dim lstLineItemId As New List(Of Integer)
        Dim strLineItemDesc As String
        Dim intItemNum As Integer
        Dim intInvoiceNum As Integer
        Dim dblPaymentToApply As Double


        For Each Row As Xceed.Grid.DataRow In dgOpenLineItems.DataRows
            intItemNum = CType(Row.Cells("ItemNum").Value, Integer)
            intInvoiceNum = CType(Row.Cells("InvoiceNum").Value, Integer)
            strLineItemDesc = Row.Cells("Descr").Value.ToString
            ' Decimal.Round(value, 2) uses banker's rounding, so 10.005 becomes 10.00 and 10.015
            ' becomes 10.02 before the conversion to Double.
            dblPaymentToApply = Convert.ToDouble(Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2))

            If dblPaymentToApply > 0 Then
                ' Queried once for each row with a positive payment, so an invoice with several
                ' paying rows is looked up once per row.
                Dim optionalRevenueItems = mobj_WebClient.Revenue.GetOptionalRevenueItemsAvailableForInvoice(intInvoiceNum)
                If optionalRevenueItems IsNot Nothing AndAlso optionalRevenueItems.Any() Then
                    ' Yes is the default, so a forced modification opens the dialog without asking
                    ' the user.
                    Dim mresult As DialogResult = DialogResult.Yes
                    Dim isNewItem = True
                    ' If any item forces modification, or every item is an Add action, the user is
                    ' not asked. When every item is an Add action, the inner check sets No, and
                    ' this overrides a forced modification. Example: two Add items, one of them
                    ' forced, gives No.
                    If optionalRevenueItems.Any(Function(x) x.ForceModification) OrElse
                        optionalRevenueItems.All(Function(y) y.Action = WC_OptionalRevenueItem.WC_OptionalRevenueItemAction.Add) Then
                        isNewItem = False
                        If optionalRevenueItems.All(Function(y) y.Action = WC_OptionalRevenueItem.WC_OptionalRevenueItemAction.Add) Then
                            mresult = DialogResult.No
                        End If
                    ElseIf DsOpenInvoiceLineItems1.Invoice.Rows.Cast(Of dsOpenInvoiceLineItems.InvoiceRow).Any(Function(x) x.ItemNum = optionalRevenueItems.Trigger) Then
                        isNewItem = False
                        mresult = DialogResult.No
                    End If

                    ' The user is prompted only when neither of the rules above made the decision.
                    If isNewItem Then
                        mresult = MessageBox.Show("The Invoice Line Item " & strLineItemDesc & " has one or more Actionable Related Revenue Items tied to it.  Would you like to modify the invoice based on these actionable items?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If

                    ' The modify form is modal, so the reload and the save run only after it
                    ' closes.
                    If mresult = Windows.Forms.DialogResult.Yes Then
                        Dim modifyInvoiceForm As New frmOptionaRevItemModifyInvoice()
                        modifyInvoiceForm.SetInvoice(intInvoiceNum)
                        modifyInvoiceForm.ShowDialog()
                        ' SavePayment reads whatever rows the grid holds after this reload, not
                        ' the values that were entered before the dialog.
                        LoadOpenInvoiceLineItems()
                        MessageBox.Show("The list of open invoices has been refreshed to display any changes.", "Message")
                        'save the payment as is
                        SavePayment()

                        ' Leaving here prevents the later loop iterations and the accounting
                        ' package check from running a second save.
                        Exit Sub
                    End If
                End If

            End If

            ' The test here uses the unrounded Double value. A payment of 0.004 rounds to 0.00
            ' above and skips the revenue check, yet it is still greater than zero here, so its
            ' line item ID is collected.
            If CType(Row.Cells("LineItemID").Value, Integer) <> 0 Then
                If CType(Row.Cells("PaymentToApply").Value, Double) > 0 Then
                    lstLineItemId.Add(CType(Row.Cells("LineItemID").Value, Integer))
                End If
            End If
        Next


        ' A mismatch stops the save before anything is validated or written.
        If Not WC_RevenueManager.AccountingPackagesMatch(CType(ddPaymentType.SelectedValue, Integer), lstLineItemId) Then
            MessageBox.Show("A payment cannot be processed using the selected Payment Type." & vbNewLine & vbNewLine & _
                            "The Accounting Package for the selected Payment Type must match the Accounting Package for all the Invoice Line Items to which the payment is being applied.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        SavePayment()

    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Each validation failure shows a message, restores the default cursor and returns before any
    ''' database write. A credit card charge happens before the transaction opens. All record
    ''' inserts share one transaction that is either committed or rolled back as a whole.
    ''' </summary>
    Private Sub SavePayment()
        Cursor = Cursors.WaitCursor
        Try

            Dim mobj_IG_Profile As New IG_Profile
            ' The profile must exist before anything else is checked.
            If Not mobj_IG_Profile.IsProfileIDInDatabase(txtProfileID.Text) Then

                MessageBox.Show("Profile ID is not valid.  Please enter a valid Profile ID.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor = Cursors.Default

                Exit Sub
            End If
            mobj_IG_Profile = Nothing

            Dim mUnappliedAmount As Decimal = 0.0
            ' CDec throws on non-numeric text, and the outer Catch logs that error and shows it.
            Dim mPaymentAmount As Decimal = Decimal.Round(CDec(txtAmount.Text), 2)
            Dim mOpenInvoiceAmount As Decimal = 0.0
            Dim mbol_CCPaymentTypeID As Boolean = False
            Dim mdbl_OpenInvLineItemAmount As Decimal = 0.0
            ' A cap of zero means no limit, because the cap is enforced only when it is greater
            ' than zero.
            Dim mdec_MaxUnappliedPaymentAmount As Decimal = Decimal.Round(CDec(txtMaxUnappliedPaymentAmount.Text), 2)

            Dim mstrResult As String = ""
            Dim mstrInvoiceLineItemDesc As String = ""
            Dim mstrEncryptedCCNum As String = ""
            Dim mstr_CCExpDate As String = ""
            Dim mint_PaymentTypeID As Integer
            Dim mint_CCGatewayID As Integer
            Dim mbol_IsCreditCardPayments As Boolean

            mint_PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
            ' The CCGatewayID and CreditCardType values come from the data row behind the selected
            ' payment type. CreditCardType, not the checkbox, decides whether the card branch
            ' runs.
            mint_CCGatewayID = CType(CType(ddPaymentType.SelectedItem, DataRowView).Item("CCGatewayID"), Integer)
            mbol_IsCreditCardPayments = CType(CType(ddPaymentType.SelectedItem, DataRowView).Item("CreditCardType"), Boolean)

            ' These lists are filled only when chkCreditCardPayment is checked. If the payment
            ' type is a card type but the box is unchecked, the item number list passed on is
            ' empty.
            Dim lst_ItemNum As New List(Of Integer)
            Dim lst_NameValues = New List(Of WelviNo.WC_NameValue)

            For Each Row As Xceed.Grid.DataRow In dgOpenLineItems.DataRows

                Dim mint_ItemNum As Integer = CType(Row.Cells("ItemNum").Value, Integer)
                Dim mint_InvoiceNum As Integer = CType(Row.Cells("InvoiceNum").Value, Integer)
                Dim mstr_ItemDescr As String = Row.Cells("Descr").Value.ToString

                ' Both sides are rounded to cents. Applying 50.00 to a line with 49.99 due stops
                ' the save.
                If Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2) > Decimal.Round(CType(Row.Cells("AdjustedAmountDue").Value, Decimal), 2) Then
                    MessageBox.Show("You cannot apply more than the Adjusted Amount Due to any line item", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Cursor = Cursors.Default

                    Exit Sub

                End If

                'Sums the amount that is being applied against the sumation of all rows if Amount Due.  If the amount does not equal the Payment
                'amount, you know one or more items Amount Due will not be covered by the amount being applied.
                mOpenInvoiceAmount = mOpenInvoiceAmount + Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2)
                mdbl_OpenInvLineItemAmount = mdbl_OpenInvLineItemAmount + Decimal.Round(CType(Row.Cells("AdjustedAmountDue").Value, Decimal), 2)

                Dim row1 As Xceed.Grid.DataRow = Row

                ' Descriptions of selected rows are joined with line breaks into the purchase
                ' description for the card form. For example, selected rows "Dues" and "Fee"
                ' become "Dues", a new line, then "Fee".
                If CType(row1, Xceed.Grid.DataRow).IsSelected Then

                    If mstrInvoiceLineItemDesc.Trim = "" Then
                        mstrInvoiceLineItemDesc = Row.Cells("Descr").Value.ToString
                    Else
                        mstrInvoiceLineItemDesc = mstrInvoiceLineItemDesc & vbNewLine & Row.Cells("Descr").Value.ToString
                    End If

                End If

                If chkCreditCardPayment.Checked Then

                    If Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2) > 0 Then

                        ' The pair keys the rounded payment by the item number as text. The card
                        ' branch uses it to overwrite unit prices.
                        lst_ItemNum.Add(mint_ItemNum)
                        Dim nvItem As New WelviNo.WC_NameValue
                        nvItem.Name = mint_ItemNum.ToString
                        nvItem.Value = Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2)
                        lst_NameValues.Add(nvItem)

                        ' This check throws instead of returning, so the outer Catch reports it
                        ' and nothing is saved.
                        If Not IG_AccountingPackages.AccountingPackageIDForItemNumAndPaymentTypeIDMatch(mint_ItemNum, mint_PaymentTypeID) Then
                            Throw New Exception("The accounting Package ID for one or more selected line items does not match the accounting package id for the selected payment type.")
                        End If

                    End If

                End If

            Next

            ' Applying less than the payment is allowed and handled as an over-payment later. With
            ' a payment of 100, applying 120 stops here, while applying 80 leaves 20 unapplied.
            If Decimal.Round(mOpenInvoiceAmount, 2) > Decimal.Round(mPaymentAmount, 2) Then
                MessageBox.Show("The total of the Payment Detail items do not match the total Payment Amount.  No Payment was saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default

                Exit Sub
            End If

            ' This check applies only when a positive maximum was supplied, that is, when the form
            ' is creating a payment from an unapplied payment.
            If mdec_MaxUnappliedPaymentAmount > 0 And Decimal.Round(mPaymentAmount, 2) > Decimal.Round(mdec_MaxUnappliedPaymentAmount, 2) Then
                MessageBox.Show("The Payment Amount cannot be greater than the Maximum Unapplied Payment amount when creating a payment from an Unapplied Payment.  No Payment was saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cursor = Cursors.Default

                Exit Sub
            End If

            ' The dialog result is compared as text. Answering No only restores the cursor.
            Dim mdiag_result As String = MessageBox.Show("Are you sure you want to save this Payment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
            If mdiag_result = "Yes" Then
                Dim mobj_IG_PaymentHeader As New IG_PaymentHeader
                Dim mfrm_CreditCardProcess As New frmCreditCardProcess

                If mbol_IsCreditCardPayments Then

                    mbol_IsActiveForm = True


                    Dim mobj_WC_RevenueItemManager As New WC_RevenueItemManager

                    Dim mlst_RevenueItems As New List(Of WelviNo.WC_RevenueItem)
                    ' Fetches revenue items for the item numbers that are being paid.
                    mlst_RevenueItems = mobj_WC_RevenueItemManager. _
                       GetRevenueItemsList(lst_ItemNum)
                    'update unit price in mlst_RevenueItems that are applied to the payment header.
                    For Each mobj_WC_RevenueItem As WelviNo.WC_RevenueItem In mlst_RevenueItems
                        ' Matching compares the ItemNum text with the pair's Name. UnitPrice then
                        ' becomes the amount paid on that item. If the same item number appears on
                        ' two rows, the later pair's amount wins.
                        For Each mobj_Nv As WelviNo.WC_NameValue In lst_NameValues
                            If mobj_WC_RevenueItem.ItemNum.ToString = mobj_Nv.Name Then
                                mobj_WC_RevenueItem.UnitPrice = mobj_Nv.Value
                            End If
                        Next
                    Next

                    'create invoice lines.
                    Dim lstInvoiceLineItems As New List(Of TeltaTia.WC_InvoiceLineItem)
                    ' Builds a line for every row with a positive rounded payment, whether or not
                    ' the checkbox was set.
                    For Each Row As Xceed.Grid.DataRow In dgOpenLineItems.DataRows
                        Dim intItemNum = CType(Row.Cells("ItemNum").Value, Integer)
                        Dim InvoiceNum = CType(Row.Cells("InvoiceNum").Value, Integer)
                        Dim quantity = CType(Row.Cells("Quantity").Value, Double)
                        Dim strLineItemDesc = Row.Cells("Descr").Value.ToString
                        Dim dblPaymentToApply = Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2)
                        If dblPaymentToApply > 0 Then
                            Dim revenueItem = mlst_RevenueItems.FirstOrDefault(Function(x) x.ItemNum = intItemNum)
                            If revenueItem IsNot Nothing Then
                                ' The revenue item's Descr is used first and its ItemName when
                                ' Descr is blank. The grid description remains only when no
                                ' revenue item matches.
                                strLineItemDesc = If(Not String.IsNullOrWhiteSpace(revenueItem.Descr), revenueItem.Descr, revenueItem.ItemName)
                            End If
                            Dim invoiceItem As New TeltaTia.WC_InvoiceLineItem()
                            invoiceItem.ItemNum = intItemNum
                            invoiceItem.InvoiceNum = InvoiceNum
                            invoiceItem.Quantity = quantity
                            If quantity > 0 Then
                                ' The unit price is the payment divided by quantity, rounded away
                                ' from zero. For 10.00 over quantity 3, it is 3.33, so price times
                                ' quantity (9.99) can differ from AdjustedAmountDue (10.00). A
                                ' quantity of zero or less gets a price of 0 to avoid dividing by
                                ' it.
                                invoiceItem.UnitPrice = Math.Round(Convert.ToDouble(dblPaymentToApply) / quantity, 2, MidpointRounding.AwayFromZero)
                            Else
                                invoiceItem.UnitPrice = 0.0
                            End If
                            invoiceItem.AdjustedAmountDue = Convert.ToDouble(dblPaymentToApply)
                            invoiceItem.Descr = strLineItemDesc
                            lstInvoiceLineItems.Add(invoiceItem)
                        End If
                    Next
                    ' The card form receives the full payment amount and the applied amount
                    ' separately. The applied amount is smaller when part of the payment will stay
                    ' unapplied.
                    mfrm_CreditCardProcess = New frmCreditCardProcess()
                    mfrm_CreditCardProcess.OriginatingForm = frmCreditCardProcess.OriginatingFormEnum.PaymentInsert
                    mfrm_CreditCardProcess.CCGatewayID = mint_CCGatewayID
                    mfrm_CreditCardProcess.Amount = CDbl(mPaymentAmount)
                    mfrm_CreditCardProcess.AppliedAmount = CDbl(mOpenInvoiceAmount)
                    mfrm_CreditCardProcess.PurchaseDescr = mstrInvoiceLineItemDesc
                    mfrm_CreditCardProcess.NameOnCard = lblProfileName.Text.Trim
                    mfrm_CreditCardProcess.ProfileID = Convert.ToInt32(txtProfileID.Text)
                    mfrm_CreditCardProcess.InvoiceNum = CInt(txtInvoiceNum.Text.Trim)
                    mfrm_CreditCardProcess.LstRevenueItems = mlst_RevenueItems
                    mfrm_CreditCardProcess.LineItems = lstInvoiceLineItems
                    mfrm_CreditCardProcess.ShowDialog()

                    ' Cancelling throws before the transaction opens, so no rows are inserted and
                    ' the outer Catch shows the message.
                    If mfrm_CreditCardProcess.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                        Throw New Exception("Credit card processing has been canceled.  No records were created.")
                    End If

                    mstrResult = mfrm_CreditCardProcess.Result
                    mstrEncryptedCCNum = mfrm_CreditCardProcess.CreditCardNumberKey
                    mstr_CCExpDate = mfrm_CreditCardProcess.MonthExpire.ToString & "/" & mfrm_CreditCardProcess.YearExpire.ToString


                    ' On failure, the gateway's result text becomes the error message shown to the
                    ' user.
                    If mfrm_CreditCardProcess.ProcessingSuccessful = False Then
                        Throw New Exception(mstrResult)
                    End If

                    Cursor = Cursors.WaitCursor

                End If

                ' The header amount is read again from the text box without rounding. DateCreated
                ' and DateChanged both receive the current time as text.
                mobj_IG_PaymentHeader.Amount = CType(txtAmount.Text, Decimal)
                mobj_IG_PaymentHeader.PaymentDate = dtePaymentDate.Value.ToShortDateString
                mobj_IG_PaymentHeader.DateChanged = DateTime.Now.ToString
                mobj_IG_PaymentHeader.DateCreated = DateTime.Now.ToString
                mobj_IG_PaymentHeader.Notes = txtNotes.Text
                mobj_IG_PaymentHeader.PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
                mobj_IG_PaymentHeader.Refno = txtRefno.Text
                mobj_IG_PaymentHeader.ProfileID = CInt(txtProfileID.Text)
                mobj_IG_PaymentHeader.CheckNum = txtCheckNum.Text
                mobj_IG_PaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                ' Card details come from the form-level mstr_CC fields, not from the card form's
                ' return values read above.
                If mbol_IsCreditCardPayments Then

                    mobj_IG_PaymentHeader.CreditCardNumber = mstr_CCCardNumber
                    mobj_IG_PaymentHeader.ValidThrough = mstr_CCValidThruMonth & "/" & mstr_CCValidThruYear
                    mobj_IG_PaymentHeader.NameOnCard = mstr_CCNameOnCard
                    mobj_IG_PaymentHeader.BillingAddress1 = mstr_CCAddress1
                    mobj_IG_PaymentHeader.BillingAddress2 = mstr_CCAddress2
                    mobj_IG_PaymentHeader.BillingCity = mstr_CCCity
                    mobj_IG_PaymentHeader.BillingState = mstr_CCState
                    mobj_IG_PaymentHeader.BillingZip = mstr_CCZip
                    mobj_IG_PaymentHeader.BillingZipExt = ""
                    mobj_IG_PaymentHeader.PIN = ""
                    mobj_IG_PaymentHeader.PhoneNum = ""
                    mobj_IG_PaymentHeader.TypeOfCard = mstr_CCTypeOfCard

                End If
                mobj_IG_PaymentHeader.PaymentSource = ddPaymentSource.Text
                mobj_IG_PaymentHeader.BatchCreation = txtBatchNumber.Text
                mobj_IG_PaymentHeader.BatchPosting = ""
                mobj_IG_PaymentHeader.ApplyDate = dteApplyDate.Value.ToString

                ' For a payment of 100.00 with 80.00 applied, the dialog shows "20.00". Cancelling
                ' returns before the transaction opens, so nothing is inserted.
                If Decimal.Round(mOpenInvoiceAmount, 2) < Decimal.Round(mPaymentAmount, 2) Then

                    mUnappliedAmount = mPaymentAmount - mOpenInvoiceAmount
                    Dim mfrm_dialog As New frmOverPayDialog
                    mfrm_dialog.lblAmountRemaining.Text = Format(mUnappliedAmount, "0.00")
                    mfrm_dialog.UnappliedAmount = mUnappliedAmount
                    ' The invoice number is passed only when one was entered.
                    If txtInvoiceNum.Text.Trim <> "" Then
                        mfrm_dialog.InvoiceNum = CType(txtInvoiceNum.Text.Trim, Integer)
                    End If
                    mfrm_dialog.PaymentObject = mobj_IG_PaymentHeader
                    Dim mdiag_Overpay As DialogResult = mfrm_dialog.ShowDialog()

                    If mdiag_Overpay = Windows.Forms.DialogResult.Cancel Then
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If

                SqlConnection1.Open()
                ' Every insert below uses this one connection and transaction with ReadUncommitted
                ' isolation.
                Dim mobj_Transaction As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try

                    ' The header must be inserted first, because its generated PaymentHeaderID is
                    ' written into every invoice payment. The ID is also kept in
                    ' mint_SavedPaymentHeaderID.
                    mobj_IG_PaymentHeader.InsertPaymentHeader(SqlConnection1, mobj_Transaction)
                    Dim mint_PaymentHeaderID As Integer = mobj_IG_PaymentHeader.PaymentHeaderID
                    mint_SavedPaymentHeaderID = mint_PaymentHeaderID

                    ' One invoice payment is written per row whose rounded payment is positive.
                    ' The stored Amount is the unrounded cell value.
                    For Each Row As Xceed.Grid.DataRow In dgOpenLineItems.DataRows

                        If Decimal.Round(CType(Row.Cells("PaymentToApply").Value, Decimal), 2) > 0 Then
                            Dim mobj_IG_InvoicePayment As New IG_InvoicePayment

                            mobj_IG_InvoicePayment.PaymentHeaderID = mint_PaymentHeaderID

                            mobj_IG_InvoicePayment.Amount = CType(Row.Cells("PaymentToApply").Value, Decimal)
                            mobj_IG_InvoicePayment.PaymentDate = dtePaymentDate.Value.ToShortDateString
                            mobj_IG_InvoicePayment.DateChanged = DateTime.Now.ToString
                            mobj_IG_InvoicePayment.DateCreated = DateTime.Now.ToString
                            mobj_IG_InvoicePayment.InvoiceNum = CType(Row.Cells("InvoiceNum").Value, Integer)
                            ' Rows whose LineItemID is 0 are still written here, with 0 as the
                            ' value.
                            mobj_IG_InvoicePayment.InvoiceLineItemID = CType(Row.Cells("LineItemID").Value, Integer)
                            mobj_IG_InvoicePayment.Notes = txtNotes.Text
                            mobj_IG_InvoicePayment.PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
                            mobj_IG_InvoicePayment.PaymentType = ddPaymentType.Text
                            mobj_IG_InvoicePayment.PaymentSource = ddPaymentSource.Text
                            mobj_IG_InvoicePayment.Refno = txtRefno.Text
                            mobj_IG_InvoicePayment.ProfileID = CInt(txtProfileID.Text)
                            mobj_IG_InvoicePayment.CheckNum = txtCheckNum.Text
                            mobj_IG_InvoicePayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            If mbol_IsCreditCardPayments Then

                                mobj_IG_InvoicePayment.CreditCardNumber = mstr_CCCardNumber
                                mobj_IG_InvoicePayment.ValidThrough = mstr_CCValidThruMonth & "/" & mstr_CCValidThruYear
                                mobj_IG_InvoicePayment.NameOnCard = mstr_CCNameOnCard
                                mobj_IG_InvoicePayment.BillingAddress1 = mstr_CCAddress1
                                mobj_IG_InvoicePayment.BillingAddress2 = mstr_CCAddress2
                                mobj_IG_InvoicePayment.BillingCity = mstr_CCCity
                                mobj_IG_InvoicePayment.BillingState = mstr_CCState
                                mobj_IG_InvoicePayment.BillingZip = mstr_CCZip
                                mobj_IG_InvoicePayment.BillingZipExt = ""
                                mobj_IG_InvoicePayment.PIN = ""
                                mobj_IG_InvoicePayment.PhoneNum = ""

                            End If
                            mobj_IG_InvoicePayment.BatchCreation = txtBatchNumber.Text
                            mobj_IG_InvoicePayment.BatchPosting = ""
                            mobj_IG_InvoicePayment.ApplyDate = dteApplyDate.Value.ToString
                            ' This starts at 0 and is updated after the paired unapplied record
                            ' exists.
                            mobj_IG_InvoicePayment.AppliedFromUnappliedPaymentID = 0

                            mobj_IG_InvoicePayment.InsertInvoicePayment(SqlConnection1, mobj_Transaction)

                            ' Each applied amount is offset by a negative unapplied record, so
                            ' 25.00 applied produces -25.00. The order matters: the invoice
                            ' payment is inserted first to obtain its PaymentID, then the
                            ' unapplied record is inserted to obtain its ID, and finally the two
                            ' are linked to each other.
                            If mbol_CreateFromUnappliedPayment = True Then
                                Dim mobj_IG_UnappliedPayment As New IG_UnappliedPayment

                                mobj_IG_UnappliedPayment.Amount = (mobj_IG_InvoicePayment.Amount * -1)
                                mobj_IG_UnappliedPayment.PaymentDate = dtePaymentDate.Value.ToShortDateString
                                mobj_IG_UnappliedPayment.DateChanged = DateTime.Now.ToString
                                mobj_IG_UnappliedPayment.DateCreated = DateTime.Now.ToString
                                mobj_IG_UnappliedPayment.InvoiceNum = mobj_IG_InvoicePayment.InvoiceNum
                                mobj_IG_UnappliedPayment.Notes = txtNotes.Text
                                mobj_IG_UnappliedPayment.PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
                                mobj_IG_UnappliedPayment.PaymentType = ddPaymentType.Text
                                mobj_IG_UnappliedPayment.Refno = txtRefno.Text
                                mobj_IG_UnappliedPayment.ProfileID = CInt(txtProfileID.Text)
                                mobj_IG_UnappliedPayment.CheckNum = txtCheckNum.Text
                                mobj_IG_UnappliedPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                If mbol_IsCreditCardPayments Then

                                    mobj_IG_UnappliedPayment.CreditCardNumber = mstr_CCCardNumber
                                    mobj_IG_UnappliedPayment.ValidThrough = mstr_CCValidThruMonth & "/" & mstr_CCValidThruYear
                                    mobj_IG_UnappliedPayment.NameOnCard = mstr_CCNameOnCard
                                    mobj_IG_UnappliedPayment.BillingAddress1 = mstr_CCAddress1
                                    mobj_IG_UnappliedPayment.BillingAddress2 = mstr_CCAddress2
                                    mobj_IG_UnappliedPayment.BillingCity = mstr_CCCity
                                    mobj_IG_UnappliedPayment.BillingState = mstr_CCState
                                    mobj_IG_UnappliedPayment.BillingZip = mstr_CCZip
                                    mobj_IG_UnappliedPayment.BillingZipExt = ""
                                    mobj_IG_UnappliedPayment.PIN = ""
                                    mobj_IG_UnappliedPayment.PhoneNum = ""

                                End If
                                mobj_IG_UnappliedPayment.PaymentSource = ddPaymentSource.Text
                                mobj_IG_UnappliedPayment.BatchCreation = txtBatchNumber.Text
                                mobj_IG_UnappliedPayment.BatchPosting = ""
                                mobj_IG_UnappliedPayment.ApplyDate = dteApplyDate.Value.ToString
                                mobj_IG_UnappliedPayment.AppliedToPaymentID = mobj_IG_InvoicePayment.PaymentID

                                mobj_IG_UnappliedPayment.InsertUnappliedPayment(SqlConnection1, mobj_Transaction)

                                mobj_IG_UnappliedPayment.UpdateAppliedFromPaymentIDOnInvoicePayment(mobj_IG_InvoicePayment.PaymentID, mobj_IG_UnappliedPayment.UnappliedPaymentID, SqlConnection1, mobj_Transaction)

                            End If

                            mobj_IG_InvoicePayment = Nothing

                        End If

                    Next

                    ' The commit happens only after every row succeeds. Any exception before this
                    ' point rolls back the header and every invoice payment.
                    mobj_Transaction.Commit()

                    ' After a successful commit, the unapplied-payment mode flag is cleared, and
                    ' the success message appears only when the grid had rows.
                    If dgOpenLineItems.DataRows.Count > 0 Then
                        MessageBox.Show("Payment Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    mbol_CreateFromUnappliedPayment = False

                Catch ex As Exception

                    ' The error is logged before the rollback. If RollBackTransaction returns,
                    ' execution continues with the receipt, close and clear steps below.
                    Dim mobj_IG_Error As New IG_Error
                    mobj_IG_Error.ErrorDate = DateTime.Now.ToString
                    mobj_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    mobj_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    mobj_IG_Error.StackTrace = ex.StackTrace
                    mobj_IG_Error.ErrorMessage = ex.Message

                    If Not ex.InnerException Is Nothing Then
                        mobj_IG_Error.InnerException = ex.InnerException.ToString
                    End If

                    mobj_IG_Error.FormName = Me.Name

                    mobj_IG_Error.RecordError()

                    IG_SQLTransaction.RollBackTransaction(mobj_Transaction, ex)

                Finally
                    ' The connection is closed on both the success path and the failure path.
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try

                ' After the receipt, the form either closes or resets according to
                ' mbol_CloseAfterSave. The receipt button is then enabled.
                If chkViewReceipt.Checked = True Then
                    OpenPaymentReceiptReport()
                End If
                Cursor = Cursors.Default

                If mbol_CloseAfterSave Then
                    Me.Close()
                Else
                    ClearForm()
                End If

                cmdViewReceipt.Enabled = True

            Else
                Cursor = Cursors.Default
            End If


        Catch ex As Exception

            ' This catches validation throws, card cancellation or failure, and conversion errors.
            ' It logs the user, database and form name, then shows the message.
            Dim mobj_IG_Error As New IG_Error
            mobj_IG_Error.ErrorDate = DateTime.Now.ToString
            mobj_IG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            mobj_IG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            mobj_IG_Error.StackTrace = ex.StackTrace
            mobj_IG_Error.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                mobj_IG_Error.InnerException = ex.InnerException.ToString
            End If

            mobj_IG_Error.FormName = Me.Name

            mobj_IG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        ' Restores the cursor on every path that reaches the end of the method.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Resets the inputs to their empty defaults. Amount "0.00" is set first, so
    ''' PopulatePaymentToApplyValues receives 0, and then the dataset is cleared. A maximum
    ''' unapplied amount of "0.00" disables that cap for the next save.
    ''' </summary>
    Private Sub ClearForm()
        txtAmount.Text = "0.00"
        txtCheckNum.Text = ""
        txtRefno.Text = ""
        lblProfileName.Text = ""
        txtProfileID.Text = "0"
        txtInvoiceNum.Text = "0"
        txtNotes.Text = ""
        txtMaxUnappliedPaymentAmount.Text = "0.00"
        txtMaxUnappliedPaymentAmount.Visible = False
        lblMaxUnappliedPaymentAmount.Visible = False
        PopulatePaymentToApplyValues(CType(txtAmount.Text, Decimal))
        DsOpenInvoiceLineItems1.Clear()
        txtInvoiceNum.Focus()

    End Sub

#End Region

End Class
