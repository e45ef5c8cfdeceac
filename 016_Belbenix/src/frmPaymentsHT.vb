Imports BelreNo

Public Class frmPaymentsHT

    Private mary_RefundedIDs As New ArrayList
    Private mary_NotRefundedIDs As New ArrayList

    Public Sub SetRefundedIDsToArrayList(ByVal ary As ArrayList)
        ' PURPOSE: This subroutine allows another object to add ID's to be refunded.
        mary_RefundedIDs.Clear()
        ' The caller's list is kept by reference, not copied, so the caller's later changes show
        ' up here.
        mary_RefundedIDs = ary
    End Sub

    Public Sub SetNotRefundedIDsToArrayList(ByVal ary As ArrayList)
        ' PURPOSE: This subroutine allows another object to add ID's not to be refunded.
        mary_NotRefundedIDs.Clear()
        ' The caller's list is kept by reference, not copied, so the caller's later changes show
        ' up here.
        mary_NotRefundedIDs = ary
    End Sub

    Private Sub frmCreditCardPayments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PURPOSE: This subroutine runs on form load
        GetSetUp()
    End Sub

    Private Sub frmCreditCardPayments_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' PURPOSE: This subroutine runs on form close
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Payments are loaded unfiltered on open, before the payment type list is filled.
    ''' </summary>
    Private Sub GetSetUp()
        ' PURPOSE: This subroutine runs when the form loads.
        Dim obj As New FormSetUp
        ' Apply form settings
        obj.ApplyDefaults(Me)
        ' Populate the datagrid
        GetPayments(True)
        ' Populate the payment types
        GetPaymentTypes()
    End Sub

    Private Sub GetPayments(ByVal IntialLoad As Boolean)
        ' PURPOSE: This subroutine gets gets all the web payments due.
        Dim strSQL As String
        Try
            ' Clear out the dataset
            DsPaymentsHT1.Clear()
            ' Build the sql statement
            strSQL = "Select ASF, ISNULL((Select Top 1 RevenueItems.ItemName From RevenueItems Inner Join InvoiceLineItem On RevenueItems.ItemNum = InvoiceLineItem.ItemNum  Where InvoiceLineItem.LineItemID = PaymentsHT.InvoiceLineItemID), '') as RevenueItem, PaymentsHT.* From PaymentsHT Left Outer Join Profile ON PaymentsHT.ProfileID =  Profile.ProfileID "
            ' The same select command is reused on every load, so old parameters must be cleared
            ' first or AddWithValue would add duplicates.
            daPaymentsHT.SelectCommand.Parameters.Clear()
            ' The initial load has no date filter and returns every holding-tank row. The reloads
            ' after posting and deleting also pass True.
            If IntialLoad = False Then
                ' The end bound is exclusive and set to midnight after the chosen end date, so the
                ' whole end day is included. An end date of 3/5 gives @EndDate 3/6 00:00, so a
                ' payment at 3/5 23:59 is returned.
                strSQL = strSQL & " Where PaymentDate >= @StartDate AND PaymentDate < @EndDate"
                daPaymentsHT.SelectCommand.Parameters.AddWithValue("@StartDate", dteStartDate.Value.Date)
                daPaymentsHT.SelectCommand.Parameters.AddWithValue("@EndDate", dteEndDate.Value.AddDays(1).Date)
            End If
            ' set the sql for the adapter
            daPaymentsHT.SelectCommand.CommandText = strSQL
            ' Fill the adapter
            daPaymentsHT.Fill(DsPaymentsHT1)
            ' Get the amount due for any line items
            Dim objLI As New IG_InvoiceLineItem
            Dim row As Xceed.Grid.DataRow
            For Each row In dgPayments.DataRows
                row.BeginEdit()
                row.Cells("AmountDue").Value = Convert.ToDouble(objLI.GetAdjustedAmountDueForLineItem(CInt(row.Cells("InvoiceLineItemID").Value), Nothing, Nothing))
                row.EndEdit()
                ' if the amount is more than the balance due, highlight the line item so the user knows to see if they want to apply a contribution type with their payment
                If CDbl(row.Cells("Amount").Value) > CDbl(row.Cells("AmountDue").Value) Then
                    row.BackColor = SystemColors.Info
                End If
            Next row
        Catch ex As Exception
            ' send the error back to be handled
            Throw ex
        Finally
            ' The connection is closed here only if it was left open. Fill itself leaves the
            ' connection in the state it found it.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub GetPaymentTypes()
        Try
            ' Clear out the dataset
            DsEventsPaymentTypePickList1.Clear()
            ' Build the sql statement
            daPaymentTypePickList.SelectCommand.CommandText = "Select PaymentTypeID, PaymentType From PaymentTypes Where CreditCardType = 1 Order By PaymentType ASC"
            ' Fill the adapter
            daPaymentTypePickList.Fill(Me.DsEventsPaymentTypePickList1)
        Catch ex As Exception
            ' send the error back to be handled
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        ' PURPOSE: This subroutine re gets the payments for the selected dates.
        GetPayments(False)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' PURPOSE: This subroutine selects all the rows in the grid.
        For I As Integer = 0 To dgPayments.DataRows.Count - 1
            dgPayments.DataRows(I).IsSelected = True
        Next
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' PURPOSE: This subroutine accepts the selected online payments

        Dim lngLoopCounter As Integer = 0
        Dim objPmtHeader As IG_PaymentHeader = Nothing
        Dim objPmtDetail As IG_InvoicePayment = Nothing
        Dim objPmt As IG_PaymentsHT = Nothing
        Dim objLI As IG_InvoiceLineItem = Nothing
        Dim objBatch As IG_Batch = Nothing
        Dim curAmountDue As Decimal = 0
        Dim curAmountPaid As Decimal = 0
        Dim lngInvoiceNum As Integer = 0
        Dim curOverPayAmount As Decimal = 0
        Dim curNewPayAmount As Decimal = 0
        Dim lngPaymentHeadeID As Integer = 0
        Dim strBatch As String
        Me.Cursor = Cursors.WaitCursor

        ' Get their confirmation for processing the selected payments
        If MessageBox.Show("IMPORTANT:  Make sure the payment type in the above drop list is the correct payment type for these transactions.  Are you sure you want to process the selected Online Payment(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
            Try
                ' set counter to zero
                lngLoopCounter = 0
                objBatch = New IG_Batch
                ' One batch number is fetched per click and stamped on every header and detail in
                ' this run.
                strBatch = objBatch.GetBatchNumber(Date.Now.Year)

                ' Start the transaction
                SqlConnection1.Open()
                ' The whole batch runs in one transaction. Each header, detail and holding-tank
                ' delete commits together at the end or not at all.
                Dim tran As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    ' Loop through the datagrid
                    Do While lngLoopCounter <= dgPayments.DataRows.Count - 1
                        ' Check to see if the record was selected on the datagrid
                        If dgPayments.DataRows(lngLoopCounter).IsSelected = True Then
                            ' Let them know which payment is being processed
                            lblProcessing.Text = "PROCESSING:  " & dgPayments.DataRows(lngLoopCounter).Cells("ASF").Value.ToString & "  - Invoice Num " & dgPayments.DataRows(lngLoopCounter).Cells("InvoiceNumber").Value.ToString & " - Line Item ID " & dgPayments.DataRows(lngLoopCounter).Cells("InvoiceLineItemID").Value.ToString
                            ' This lets the label repaint during the loop while the UI thread is
                            ' busy.
                            Application.DoEvents()
                            objPmtHeader = New IG_PaymentHeader
                            objLI = New IG_InvoiceLineItem
                            ' Calculate any over payments
                            curAmountDue = Math.Round(objLI.GetAdjustedAmountDueForLineItem(CType(dgPayments.DataRows(lngLoopCounter).Cells("InvoiceLineItemID").Value, Integer), SqlConnection1, tran), 2)
                            curAmountPaid = Math.Round(CType(dgPayments.DataRows(lngLoopCounter).Cells("Amount").Value, System.Decimal), 2)
                            lngInvoiceNum = CType(dgPayments.DataRows(lngLoopCounter).Cells("InvoiceNumber").Value, Integer)
                            ' Worked example for an overpaid row: paid 120.00 against 100.00 due
                            ' gives an overpay of 20.00, and 100.00 is posted to the line item.
                            curOverPayAmount = Math.Round(curAmountPaid - curAmountDue, 2)
                            curNewPayAmount = Math.Round(curAmountPaid - curOverPayAmount, 2)
                            objPmtHeader.Amount = curNewPayAmount
                            objPmtHeader.PaymentDate = dgPayments.DataRows(lngLoopCounter).Cells("PaymentDate").Value.ToString
                            objPmtHeader.DateChanged = Date.Now.ToString
                            objPmtHeader.DateCreated = Date.Now.ToString
                            objPmtHeader.Notes = ""
                            ' The one payment type picked in the drop list is used for every
                            ' selected row, which is why the confirmation warns about it. If the
                            ' list is empty, SelectedValue is Nothing and CType gives 0.
                            objPmtHeader.PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
                            objPmtHeader.Refno = ""
                            objPmtHeader.ProfileID = CType(dgPayments.DataRows(lngLoopCounter).Cells("ProfileID").Value, Integer)
                            objPmtHeader.CheckNum = ""
                            objPmtHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objPmtHeader.CreditCardNumber = dgPayments.DataRows(lngLoopCounter).Cells("CC_CreditCardNum").Value.ToString
                            objPmtHeader.ValidThrough = dgPayments.DataRows(lngLoopCounter).Cells("CC_ValidThrough").Value.ToString
                            objPmtHeader.NameOnCard = dgPayments.DataRows(lngLoopCounter).Cells("CC_NameOncard").Value.ToString
                            objPmtHeader.BillingAddress1 = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingAddress1").Value.ToString
                            objPmtHeader.BillingAddress2 = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingAddress2").Value.ToString
                            objPmtHeader.BillingCity = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingCity").Value.ToString
                            objPmtHeader.BillingState = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingState").Value.ToString
                            objPmtHeader.BillingZip = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingZip").Value.ToString
                            objPmtHeader.BillingZipExt = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingZipExt").Value.ToString
                            objPmtHeader.PIN = dgPayments.DataRows(lngLoopCounter).Cells("CC_PIN").Value.ToString
                            objPmtHeader.PhoneNum = dgPayments.DataRows(lngLoopCounter).Cells("CC_PhoneNum").Value.ToString
                            objPmtHeader.PaymentSource = "Web"
                            objPmtHeader.BatchCreation = strBatch
                            objPmtHeader.BatchPosting = "" ' don't post to a batch until it hits the G/L
                            objPmtHeader.ApplyDate = Date.Now.ToString
                            objPmtHeader.TypeOfCard = dgPayments.DataRows(lngLoopCounter).Cells("CC_TypeOfCard").Value.ToString

                            ' See if we need to display the over payment screen
                            If System.Math.Round(curAmountPaid, 2) > System.Math.Round(curAmountDue, 2) Then
                                ' they overpaid here... did they want to post it as an unapplied payment?
                                Dim objOverPay As New frmOverPayDialog
                                ' assign values
                                objOverPay.lblAmountRemaining.Text = Format(curOverPayAmount, "0.00")
                                objOverPay.UnappliedAmount = curOverPayAmount
                                objOverPay.InvoiceNum = lngInvoiceNum
                                ' The dialog is given the header object before it is inserted.
                                objOverPay.PaymentObject = objPmtHeader
                                ' Show the form
                                Dim results As DialogResult = objOverPay.ShowDialog()
                                ' Exit Sub still runs the inner Finally, which closes the
                                ' connection while the transaction is uncommitted. SqlClient rolls
                                ' back a pending transaction on close, so cancelling on any
                                ' overpaid row drops every row already posted in this run, and the
                                ' grid is not reloaded.
                                If results = DialogResult.Cancel Then
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End If
                            End If

                            ' Insert payment header
                            objPmtHeader.InsertPaymentHeader(SqlConnection1, tran)
                            ' get the id of the payment header
                            lngPaymentHeadeID = objPmtHeader.PaymentHeaderID

                            ' post detail
                            objPmtDetail = New IG_InvoicePayment
                            objPmtDetail.PaymentHeaderID = lngPaymentHeadeID
                            objPmtDetail.Amount = curNewPayAmount
                            objPmtDetail.PaymentDate = dgPayments.DataRows(lngLoopCounter).Cells("PaymentDate").Value.ToString
                            objPmtDetail.DateChanged = Date.Now.ToString
                            objPmtDetail.DateCreated = Date.Now.ToString
                            objPmtDetail.InvoiceNum = CType(dgPayments.DataRows(lngLoopCounter).Cells("InvoiceNumber").Value, Integer)
                            objPmtDetail.InvoiceLineItemID = CType(dgPayments.DataRows(lngLoopCounter).Cells("InvoiceLineItemID").Value, Integer)
                            objPmtDetail.Notes = ""
                            objPmtDetail.PaymentTypeID = CType(ddPaymentType.SelectedValue, Integer)
                            objPmtDetail.PaymentType = ddPaymentType.Text
                            objPmtDetail.Refno = ""
                            objPmtDetail.ProfileID = CType(dgPayments.DataRows(lngLoopCounter).Cells("ProfileID").Value, Integer)
                            objPmtDetail.CheckNum = ""
                            objPmtDetail.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objPmtDetail.CreditCardNumber = dgPayments.DataRows(lngLoopCounter).Cells("CC_CreditCardNum").Value.ToString
                            objPmtDetail.ValidThrough = dgPayments.DataRows(lngLoopCounter).Cells("CC_ValidThrough").Value.ToString
                            objPmtDetail.NameOnCard = dgPayments.DataRows(lngLoopCounter).Cells("CC_NameOncard").Value.ToString
                            objPmtDetail.BillingAddress1 = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingAddress1").Value.ToString
                            objPmtDetail.BillingAddress2 = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingAddress2").Value.ToString
                            objPmtDetail.BillingCity = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingCity").Value.ToString
                            objPmtDetail.BillingState = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingState").Value.ToString
                            objPmtDetail.BillingZip = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingZip").Value.ToString
                            objPmtDetail.BillingZipExt = dgPayments.DataRows(lngLoopCounter).Cells("CC_BillingZipExt").Value.ToString
                            objPmtDetail.PIN = dgPayments.DataRows(lngLoopCounter).Cells("CC_PIN").Value.ToString
                            objPmtDetail.PhoneNum = dgPayments.DataRows(lngLoopCounter).Cells("CC_PhoneNum").Value.ToString
                            objPmtDetail.PaymentSource = "Web"
                            objPmtDetail.BatchCreation = strBatch
                            objPmtDetail.BatchPosting = "" ' don't post to a batch until it hits the G/L
                            objPmtDetail.ApplyDate = Date.Now.ToString
                            objPmtDetail.AppliedFromUnappliedPaymentID = 0

                            ' Insert payment detail
                            objPmtDetail.InsertInvoicePayment(SqlConnection1, tran)

                            ' Delete record from the holding tank
                            objPmt = New IG_PaymentsHT
                            ' Set the id of the record to delete
                            objPmt.ID = CInt(dgPayments.DataRows(lngLoopCounter).Cells("ID").Value)
                            ' Send the delete command with the transaction
                            objPmt.DeletePaymentsHT(SqlConnection1, tran)
                            objPmt = Nothing
                            objPmtDetail = Nothing
                        End If
                        ' increment counter
                        lngLoopCounter += 1
                    Loop
                    ' The commit is reached only after every selected row has been processed
                    ' without an exception.
                    tran.Commit()

                    MessageBox.Show("Payments Accepted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Catch exT As Exception
                    ' build error string
                    Dim objError As New IG_Error
                    objError.ErrorDate = System.DateTime.Now.ToString
                    objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    objError.StackTrace = exT.StackTrace
                    objError.ErrorMessage = exT.Message
                    If exT.InnerException IsNot Nothing Then objError.InnerException = exT.InnerException.ToString
                    objError.FormName = Me.Name
                    objError.RecordError()
                    ' rollback transaction
                    IG_SQLTransaction.RollBackTransaction(tran, exT)
                Finally
                    lblProcessing.Text = ""
                    Application.DoEvents()
                    ' close sql connection
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
                ' The reload ignores the date pickers and shows all holding-tank rows.
                GetPayments(True)
            Catch ex As Exception
                ' send the error back
                Throw ex
            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        ' PURPOSE: This subroutine will export the grid to Excel
        Dim obj As New IG_ExcelExport
        ' The bound dataset is exported rather than the grid, so the grid's sorting and grouping
        ' are not carried over.
        obj.CreateExcelFile(DsPaymentsHT1, "PaymentsHT")
        obj = Nothing
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' PURPOSE: This subroutine deletes the selected online payments
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lngLoopCounter As Integer = 0
            ' Get their confirmation for deleting the selected payments
            If MessageBox.Show("Are you sure you want to delete the selected Online Payment(s)?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
                ' set counter to zero
                lngLoopCounter = 0
                ' open connection
                SqlConnection1.Open()
                ' Start the transaction
                Dim tran As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    Dim dtb As New DataTable
                    Dim tempArray As New ArrayList
                    Dim idOfPaymentHt As Integer = 0
                    Dim refundForm As New frmCreditCardRefunds
                    Dim paymentHT As New IG_PaymentsHT
                    ' The mode is set before any rows are added to the refund form.
                    refundForm.CreditCardRefundMode = frmCreditCardRefunds.CreditCardRefundModeEnum.OnlinePayments
                    ' Loop through the datagrid
                    Do While lngLoopCounter <= dgPayments.DataRows.Count - 1
                        ' Check to see if the record was selected on the datagrid
                        If dgPayments.DataRows(lngLoopCounter).IsSelected = True Then
                            'Determine if the deleted payment is a CC online payment
                            '  Also Determine if the deleted payment is a CC online payment already proccessed
                            '   if yes then the payment record id should be saved so it can be used to query the table to get the correct data 
                            '   to be used on the refund form
                            For Each row As dsPaymentsHT.PaymentsHTRow In DsPaymentsHT1.Tables(0).Rows
                                ' The grid row is matched to its dataset row by ID, so the typed
                                ' row can be handed to the refund form.
                                If CType(row("ID"), Integer) = CInt(dgPayments.DataRows(lngLoopCounter).Cells("ID").Value) Then
                                    'This Credit card Refund code checks if User wants to delete a CC online payment
                                    If row("CC_CreditCardNum").ToString.ToLower.Contains("ccid_") Then
                                        refundForm.AddOnlinePaymentsHTRow(row)
                                    Else
                                        tempArray.Add(CType(row("ID"), Integer))
                                    End If
                                End If
                            Next
                        End If
                        ' increment counter
                        lngLoopCounter += 1
                    Loop

                    'Delete Payments Here if not CC online payment
                    '  that gets processed right away
                    For Each idOfPaymentHt In tempArray
                        paymentHT.ID = idOfPaymentHt
                        paymentHT.DeletePaymentsHT(SqlConnection1, tran)
                    Next

                    refundForm.ShowDialog()

                    'Check if the refund form has a dialog result of OK
                    ' if OK then the user wants to delete the CC onliine payment
                    '   first delete payments that have been refunded 
                    '   then delete payment that have not been refunded
                    If refundForm.DialogResult = DialogResult.OK Then
                        ' The refund ID lists are used only when the refund form closes with OK.
                        For Each idOfPaymentHt In mary_RefundedIDs
                            paymentHT.ID = idOfPaymentHt
                            paymentHT.DeletePaymentsHT(SqlConnection1, tran)
                        Next
                        For Each tileDeletedPaymentHT As Integer In mary_NotRefundedIDs
                            For Each row As DataRow In DsPaymentsHT1.Tables(0).Rows
                                If CType(row("ID"), Integer) = tileDeletedPaymentHT Then
                                    dtb.ImportRow(row)
                                End If
                            Next
                            paymentHT.ID = tileDeletedPaymentHT
                            paymentHT.DeletePaymentsHT(SqlConnection1, tran)
                        Next
                    End If

                    tran.Commit()

                    MessageBox.Show("Online Payments Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Catch exT As Exception
                    ' build error string
                    Dim objError As New IG_Error
                    objError.ErrorDate = System.DateTime.Now.ToString
                    objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    objError.StackTrace = exT.StackTrace
                    objError.ErrorMessage = exT.Message
                    If exT.InnerException IsNot Nothing Then objError.InnerException = exT.InnerException.ToString
                    objError.FormName = Me.Name
                    objError.RecordError()
                    ' rollback transaction
                    IG_SQLTransaction.RollBackTransaction(tran, exT)
                Finally
                    ' close sql connection
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
                ' Repopulate the datagrid
                GetPayments(True)
            End If
        Catch ex As Exception
            ' send the error back
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckForCCAuthorizationAndDeleteIt(ByVal row As Xceed.Grid.DataRow)
        ' Purpose:  This subroutine checks the cc_authorizations table to see if there is an authorization on hold for 
        '                 this payment.  If so, it voids it and deletes the record from the cc_authorizations table.
        Try
            Dim objData As New IG_Data("")
            Dim strTranKey As String = objData.ExecuteScalarCommand("Select TransactionKey From CC_Authorizations Where CardNum = '" & row.Cells("CC_CreditCardNum").Value.ToString.Replace("'", "''") & "'", IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            If strTranKey.Length > 0 Then
                ' Void the auth.net transaction
                Dim objAuthNet As New IG_AuthNet
                Dim objCCGateway As New IG_CCGateway
                Dim objCCGatewayDR As dsCCGateways.CCGatewaysRow = Nothing
                Dim lngCCGatewayID As Integer = 0
                ' Determine which auth.net account to utilize
                If row.Cells("PaymentTypeID") IsNot Nothing Then lngCCGatewayID = objData.ExecuteScalarCommand("Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & row.Cells("PaymentTypeID").Value.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                If lngCCGatewayID = 0 Then
                    ' use the one in settings
                    Dim lngSettingsPmtTypeID As Integer = objData.ExecuteScalarCommand("Select Revenue_DefaultPaymentTypeID From Settings", IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                    lngCCGatewayID = objData.ExecuteScalarCommand("Select CCGatewayID From PaymentTypes Where PaymentTypeID = " & lngSettingsPmtTypeID, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                End If
                ' Get the gateway object
                objCCGatewayDR = objCCGateway.GetCCGatewayDataRow(lngCCGatewayID)
                ' Void the transaction
                objAuthNet.VoidTransaction(objCCGatewayDR.AuthNet_APILogin, objCCGatewayDR.AuthNet_APITranKey, strTranKey)
                ' Remove the record from the cc_authorizations table
                objData.ExecuteDeleteCommand("Delete From CC_Authorizations Where CardNum = '" & row.Cells("CC_CreditCardNum").Value.ToString.Replace("'", "''") & "'", Nothing, Nothing)
            End If
        Catch ex As Exception
            ' send the error back to be handled
            Throw ex
        End Try
    End Sub

End Class
