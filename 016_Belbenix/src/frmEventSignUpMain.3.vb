' Handles invoicing and credit-card payment for the event sign-up record shown on the form. The
' invoice link saves pending edits, then has WC_RevenueManager create an invoice together with a
' payment so the balance stays at zero, unless the sign-up is flagged Do Not Invoice, has no
' positive amount, or is already invoiced. The credit-card button checks that the payment type and
' the event item use the same accounting package, opens frmCreditCardProcess, and on OK reads the
' card details from the form's mstr_ fields, stores them on the sign-up, and then either pays the
' existing invoices or creates an invoice and payment. Changing the payment type toggles which of
' the card and save buttons is enabled, and a change of binding position reloads the child
' records.
Imports BelreNo

Partial Public Class frmEventSignUpMain
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Creates the invoice and payment for the current sign-up after saving the record, then
    ''' refreshes the invoice panel.
    ''' </summary>
    Private Sub lnkCreateInvoice_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreateInvoice.LinkClicked
        Try

            ' The Do Not Invoice check comes before the save prompt, so a flagged sign-up is
            ' neither saved nor invoiced.
            If chkDoNotInvoice.Checked Then
                MessageBox.Show("This sign up is flagged as Do Not Invoice.  No Invoice was created", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            ' Both zero and negative amounts stop here, before anything is saved.
            If CDbl(txtAmount.Text) <= 0 Then
                MessageBox.Show("This sign up has an Amount of $0.  An Invoice can not be created.  Please enter an Amount greater than $0.")
                Return
            End If

            ' DialogResult.Yes.ToString gives "Yes", so only the Yes button continues; choosing No
            ' leaves the record unsaved.
            If MessageBox.Show("All changes will be saved before creating Invoices/Payments.  Are you sure you want to proceed?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Warning).ToString = "Yes" Then

                '******** Update The Record First *******
                UpdateEventSignUpTable(True)

                '********* Create the Invoice *********
                Dim objEventSignUp As New IG_EventSignUp
                ' Prevents a second invoice for the same sign-up ID; the message branch below runs
                ' instead.
                If objEventSignUp.EventInvoiceAlreadyCreated(CInt(Me.txtEventSignUpID.Text)) = False Then

                    Try

                        '*********** Invoice and Payment created as soon as Invoice is created to keep balance at 0 ************
                        Dim objRevenueManager As New WC_RevenueManager
                        Dim lstEventSignUpID As Generic.List(Of Integer) = New Generic.List(Of Integer)
                        lstEventSignUpID.Add(CInt(Me.txtEventSignUpID.Text.Trim))
                        ' Any payment type other than the first entry in the list passes True; the
                        ' first entry passes False.
                        If ddPaymentType.SelectedIndex.Equals(0) = False Then
                            objRevenueManager.CreateEventSignUpInvoiceAndPayment(lstEventSignUpID, True, "")
                        Else
                            objRevenueManager.CreateEventSignUpInvoiceAndPayment(lstEventSignUpID, False, "")
                        End If


                        MessageBox.Show("Invoice/Payment Records Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        Throw ex
                    Finally

                    End Try

                Else
                    '********* Show a Message that Invoice has already been created ********
                    MessageBox.Show("There is already an Invoice created for this Event Sign Up.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' GetEventSignUpChildRecords runs after both branches, so the panel reflects a new
                ' invoice or the existing one.
                objEventSignUp = Nothing

                '********* Set the Invoice Panel ************
                Call GetEventSignUpChildRecords()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure, closing SqlConnection1 only if it was left open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Moving to another sign-up reloads the child records for the new current row.
    ''' </summary>
    Private Sub bsEventSignUp_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsEventSignUp.PositionChanged
        Call GetEventSignUpChildRecords()
    End Sub

    ''' <summary>
    ''' Collects a card payment through frmCreditCardProcess, saves the card details, and settles
    ''' invoices for the sign-up. Every failure is logged and shown rather than rethrown.
    ''' </summary>
    Private Sub cmdProcessCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcessCreditCard.Click
        Dim objfrmCCProcess As New frmCreditCardProcess
        Dim objIG_EventSignUp As IG_EventSignUp
        Try
            ' Thrown messages here and below land in this method's own Catch, which logs them and
            ' shows them to the user.
            If txtProfileID.Text = "0" Or txtProfileID.Text = "" Then
                Throw New Exception("Please assign a profile to the event sign up before processing a payment.")
            End If

            If AccountingPackageMatch(CInt(ddPaymentType.SelectedValue), CInt(ddEventItem.SelectedValue)) = False Then
                Throw New Exception("The Accounting Package for the Revenue Item associated with the selected Event Item must match the Accounting Package for the selected Payment Type.")
            End If

            objfrmCCProcess = New frmCreditCardProcess
            objfrmCCProcess.OriginatingForm = frmCreditCardProcess.OriginatingFormEnum.EventSignUpMain

            ' Takes the gateway from the row matching the selected payment type. If several rows
            ' match, the last one wins, and if none matches, CCGatewayID is not set.
            For Each Row As DataRow In mdt_PaymentTypes.Rows
                If CInt(Row("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) Then
                    objfrmCCProcess.CCGatewayID = CInt(Row("CCGatewayID"))
                End If
            Next

            Dim objEvent As New WelviNo.WC_Event
            Dim objEventManager As New BelreNo.WC_EventManager
            objEvent = objEventManager.GetEvent(CInt(txtEventID.Text.Trim))
            objfrmCCProcess.ObjEvent = objEvent
            objfrmCCProcess.Email = txtEmail.Text.Trim
            objfrmCCProcess.ProfileID = CInt(txtProfileID.Text.Trim)
            objfrmCCProcess.Amount = CDbl(txtAmount.Text.Trim)
            objfrmCCProcess.OrgName = txtOrgName.Text.Trim
            ' The dialog starts with nothing applied; the full amount comes from txtAmount.
            objfrmCCProcess.AppliedAmount = 0
            objfrmCCProcess.ShowDialog()

            ' Only OK saves anything; any other result takes the Else branch, which reopens the
            ' form for another attempt.
            If objfrmCCProcess.DialogResult = Windows.Forms.DialogResult.OK Then

                Me.txtCCAddress1.Text = Me.mstr_CCAddress1
                Me.txtCCCity.Text = Me.mstr_CCCity
                Me.ddCCState.Text = Me.mstr_CCState
                Me.txtCCZip.Text = Me.mstr_CCZip
                Me.txtCCNameOnCard.Text = Me.mstr_CCNameOnCard
                Me.txtCCCreditCardNum.Text = Me.mstr_CCCardNumber
                Me.txtCCPIN.Text = Me.mstr_CCSecurityCode
                Me.txtCCValidThroughYear.Text = Me.mstr_CCValidThruMonth
                Me.ddCCValidThroughMonth.Text = Me.mstr_CCValidThruYear


                ' The amount is written back from mdbl_Amount and can differ from what was sent to
                ' the dialog.
                Me.txtAmount.Text = Me.mdbl_Amount.ToString

                ' Disabling the card button after a successful charge stops the same sign-up from
                ' being charged twice from this screen.
                Me.cmdProcessCreditCard.Enabled = False
                Me.cmdSave.Enabled = True
                ddPaymentType.Enabled = False

                '************** Saving credit card info to table ******************
                objIG_EventSignUp = New IG_EventSignUp
                objIG_EventSignUp.EventSignUpID = CInt(txtEventSignUpID.Text)
                objIG_EventSignUp.CCBillingAddress = Me.mstr_CCAddress1
                objIG_EventSignUp.CCCardNumber = Me.mstr_CCCardNumber
                objIG_EventSignUp.CCCity = Me.mstr_CCCity
                objIG_EventSignUp.CCMonthExpire = CInt(Me.mstr_CCValidThruYear)
                objIG_EventSignUp.CCNameOnCard = Me.mstr_CCNameOnCard
                objIG_EventSignUp.CCSecurityCode = Me.mstr_CCSecurityCode
                objIG_EventSignUp.CCState = Me.mstr_CCState
                objIG_EventSignUp.CCTypeOfCard = Me.mstr_CCTypeOfCard
                objIG_EventSignUp.CCYearExpire = CInt(Me.mstr_CCValidThruYear)
                objIG_EventSignUp.CCZip = Me.mstr_CCZip
                objIG_EventSignUp.Paid = 1
                '******** Payment Type ********
                If Me.rdoPayDoor.Checked = True Then objIG_EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayAtDoor
                If Me.rdoPayAdvance.Checked = True Then objIG_EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayInAdvance
                If Me.rdoPayInvoice.Checked = True Then objIG_EventSignUp.PaymentOption = IG_EventSignUp.PaymentOptions.PayLaterSendInvoice
                objIG_EventSignUp.PaymentTypeID = CInt(Me.ddPaymentType.SelectedValue)
                objIG_EventSignUp.Refno = Me.txtRefno.Text


                ' Card details are persisted before any invoice or payment work, so they stay
                ' saved even if the revenue step below fails.
                objIG_EventSignUp.UpdateSignUpPaymentInfo()

                '*********** Invoice and Payment created as soon as Invoice is created to keep balance at 0 ************
                Try


                    Dim objRevenueManager As New WC_RevenueManager
                    Dim lstEventSignUpID As Generic.List(Of Integer) = New Generic.List(Of Integer)
                    lstEventSignUpID.Add(CInt(Me.txtEventSignUpID.Text.Trim))

                    Dim objIG_Data As New IG_Data("")
                    ' Counts invoice line items linked to this sign-up; the count chooses between
                    ' paying existing invoices and creating a new invoice with its payment.
                    Dim intCount As Integer = CInt(objIG_Data.ExecuteScalarCommand("Select Count(*) From InvoiceLineItem, EventSignUps Where InvoiceLineItem.EventSignUpID = EventSignUps.EventSignUpID And EventSignUps.EventSignUpID = " & CInt(Me.txtEventSignUpID.Text).ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))

                    ' An invoice already exists: a payment is created against each invoice for the
                    ' sign-up, using the stored card transaction.
                    If intCount > 0 Then


                        Dim objCCTransactionManager As New WC_CreditCardTransactionManager
                        Dim objCCTransactionList As New WelviNo.WC_CreditCardTransaction
                        Dim lstCCRecord As New Generic.List(Of Integer)
                        ' Drops the first five characters and parses the rest as the transaction
                        ' record ID, so "ccid_42" gives 42. Five is the length of the "ccid_"
                        ' marker that the payment-type handler looks for.
                        lstCCRecord.Add(CInt(txtCCCreditCardNum.Text.Trim.Remove(0, 5)))
                        ' The list always holds one entry at this point, so the lookup always runs
                        ' and only its first result is used.
                        If lstCCRecord.Count > 0 Then
                            objCCTransactionList = objCCTransactionManager.GetCC_TransactionList(lstCCRecord).Item(0)
                        End If

                        Dim lstWC_Invoices As New List(Of TeltaTia.WC_Invoice)
                        Dim objInvoiceManager As New BelreNo.WC_InvoiceManager("")
                        lstWC_Invoices = objInvoiceManager.GetInvoicesByEventSignUpID(CInt(Me.txtEventSignUpID.Text.Trim))
                        For Each objWC_Invoice As TeltaTia.WC_Invoice In lstWC_Invoices
                            objRevenueManager.CreatePayments(objWC_Invoice, objCCTransactionList, CInt(Me.ddPaymentType.SelectedValue))
                        Next

                    Else
                        ' No line items yet, so the invoice and payment are created together,
                        ' passing True.
                        objRevenueManager.CreateEventSignUpInvoiceAndPayment(lstEventSignUpID, True, "")
                    End If


                    objIG_Data.Dispose()
                Catch ex As Exception
                    Throw ex
                Finally

                End Try

                MessageBox.Show("Event Sign Up Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Cancelled or failed dialog: re-enable card processing, block saving and let the
                ' amount be edited again.
                Me.cmdProcessCreditCard.Enabled = True
                Me.cmdSave.Enabled = False
                txtAmount.ReadOnly = False
                ddPaymentType.Enabled = True
            End If


        Catch ex As Exception
            ' Records the error with user, database, form name, stack trace and any inner
            ' exception before showing its message.
            Dim objIG_Error As New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIG_Error.InnerException = ex.InnerException.ToString
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Both lists reload whether or not the payment succeeded, so the form shows what was
            ' actually saved.
            Call GetEventSignUps()
            Call GetEventSignUpChildRecords()

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the revenue item for the event price and the payment type share an
    ''' AccountingPackageID. It throws if either lookup returns no rows.
    ''' </summary>
    Private Function AccountingPackageMatch(ByVal intPaymentTypeID As Integer, ByVal intEventPriceID As Integer) As Boolean
        Dim blnFlag As Boolean = False
        Dim dt_Rev As New DataTable
        dt_Rev = CType(WC_WindowsFormApplication.GetWPFCommandObject.RevenueItems_GetRevenueItemsDataTableFromEventPriceID(intEventPriceID), DataTable)
        If dt_Rev.Rows.Count = 0 Then
            Throw New Exception("Unable to find the associated revenue item for event item " & intEventPriceID)
        End If

        Dim dt_PT As New DataTable
        dt_PT = CType(WC_WindowsFormApplication.GetWPFCommandObject.PaymentType_GetPaymentTypeDataTableFromPaymentTypeID(intPaymentTypeID), DataTable)
        If dt_PT.Rows.Count = 0 Then
            Throw New Exception("Unable to find the payment type information for payment type ID " & intPaymentTypeID)
        End If

        ' Only the first row of each table is compared; extra rows are ignored.
        If CInt(dt_Rev.Rows(0).Item("AccountingPackageID")) = CInt(dt_PT.Rows(0).Item("AccountingPackageID")) Then
            blnFlag = True
        End If
        Return blnFlag
    End Function

    ''' <summary>
    ''' Enables the card button only for a credit-card payment type whose current sign-up has not
    ''' yet been marked as processed.
    ''' </summary>
    Private Sub ddPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddPaymentType.SelectedIndexChanged
        Dim blnCCBool As Boolean = False

        For Each Row As DataRow In mdt_PaymentTypes.Rows
            ' With no sign-up rows there is no current record, so card processing is disabled and
            ' Save is enabled.
            If DsEventSignUp1.Tables.Item(0).Rows.Count > 0 Then
                ' Matches when the selected type is a credit-card type and the current row's
                ' CC_CardNumber lacks the "ccid_" marker. The loop exits on the first match, so
                ' earlier rows' Else settings are overwritten; if no row matches, the last row's
                ' Else state remains.
                If CInt(Row("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) And CBool(Row.Item("CreditCardType")) = True And DsEventSignUp1.Tables.Item(0).Rows.Item(bsEventSignUp.Position)("CC_CardNumber").ToString.Contains("ccid_") = False Then
                    Me.cmdProcessCreditCard.Enabled = True
                    Me.cmdSave.Enabled = False
                    blnCCBool = True
                    Exit For
                Else
                    cmdProcessCreditCard.Enabled = False
                    cmdSave.Enabled = True
                End If
            Else
                cmdProcessCreditCard.Enabled = False
                cmdSave.Enabled = True
            End If
        Next
    End Sub

End Class
