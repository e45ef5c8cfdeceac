' Issues credit card refunds for whichever grid matches mobj_CreditCardRefundMode and sorts each
' row's ID into the refunded list mary_ReturnIDs or the not-refunded list
' mary_ReturnNotRefundedIDs, based on the Boolean from CheckForCCPaymentAndRefundIt. For card
' payments, and for event sign-ups tied to an invoice, each successful refund is followed by
' negated invoice payment adjustments written inside one SQL transaction per row on
' SqlConnection1. A failing row is logged through IG_Error, its transaction is rolled back, and
' its ID goes to the not-refunded list. Both lists are then handed to the calling form if it is
' open, and the user may open the adjusted invoices. The adjustment helpers build IG_Adjustment
' records from the reason, type, reference and batch fields, and the adjustment-type helpers fill
' the drop-down's data set.
Imports Belbenix.WC_WindowsFormApplication
Imports BelreNo
Imports WelviNo.IG_DataStructure
Partial Public Class frmCreditCardRefunds
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Runs the refund pass for the current mode. DialogResult becomes OK whenever no exception
    ''' escapes the outer Try, so rows that failed inside their own Try still allow OK and are
    ''' reported only through the not-refunded list.
    ''' </summary>
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim mint_InvoiceNum As Integer
        Dim mint_ProfileID As Integer
        Dim mdec_Amount As Decimal
        Dim mint_ResponseID As Integer
        Dim mint_ReturnStatus As Integer
        Dim mint_PaymentID As Integer
        Dim mbln_ShowInvoices As Boolean


        'Initialize the return id's
        mary_ReturnIDs.Clear()
        ' These locals are reused across rows. mbln_ShowInvoices only ever turns from False to
        ' True, so one qualifying payment anywhere in the pass triggers the final invoice prompt.
        Dim mbln_CanRefund As Boolean = False
        mdec_Amount = 0
        mint_InvoiceNum = 0
        mint_ProfileID = 0
        mint_ReturnStatus = 0
        mint_PaymentID = 0
        mbln_ShowInvoices = False

        ' Gets one invoice number for each adjustment written, so the same invoice can appear more
        ' than once. The list feeds the IN clause of the invoice query at the end.
        Dim lary_InvoiceNums As New ArrayList
        Dim lo_Invoice As New IG_InvoicePayment
        Try
            Select Case mobj_CreditCardRefundMode
                Case CreditCardRefundModeEnum.CCPayments
                    ' Holds invoices already covered by an earlier transaction, so each card
                    ' transaction is refunded only once. Example: row A (invoice 10, transaction
                    ' 7) and row B (invoice 11, transaction 7). Row A triggers the refund, and the
                    ' inner loop adds 10 and 11. When the outer loop reaches B, invoice 11 is
                    ' already present, so B is skipped.
                    Dim lary_InvoiceNumsOriginal As New ArrayList
                    For Each row As Xceed.Grid.DataRow In dgCCPayments.DataRows
                        If Not lary_InvoiceNumsOriginal.Contains(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("InvoiceNum").Value)) Then
                            mint_ResponseID = CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("CC_TransactionID").Value)
                            mbln_CanRefund = CheckForCCPaymentAndRefundIt(row, mint_ResponseID)
                            ' Re-scans every grid row for the transaction just refunded. Each
                            ' matching row gets its own database transaction and adjustments when
                            ' the refund succeeded. When it failed, the row's CC_PaymentID goes to
                            ' the not-refunded list.
                            For Each row1 As Xceed.Grid.DataRow In dgCCPayments.DataRows
                                If CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("CC_TransactionID").Value) = mint_ResponseID Then
                                    If Not lary_InvoiceNumsOriginal.Contains(CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("InvoiceNum").Value)) Then
                                        lary_InvoiceNumsOriginal.Add(CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                                    End If
                                    If mbln_CanRefund Then
                                        'Need to perform adjustment here

                                        SqlConnection1.Open()
                                        Dim lTrans As SqlClient.SqlTransaction
                                        ' Each grid row gets a fresh transaction that is committed
                                        ' only after all of its adjustments are inserted. The
                                        ' Finally below closes the connection so the next row's
                                        ' Open starts from a closed connection.
                                        lTrans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                                        Try
                                            mint_InvoiceNum = CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("InvoiceNum").Value)
                                            mint_ProfileID = CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("ProfileID").Value)
                                            For Each row2 As DataRow In lo_Invoice.GetInvoicePaymentDataForAnInvoice(mint_InvoiceNum).Rows
                                                ' Only payments recorded with this transaction are
                                                ' adjusted: response ID 7 matches a CC_CreditCardNum
                                                ' of "ccid_7". Other payments on the same invoice
                                                ' are left alone.
                                                If "ccid_" + mint_ResponseID.ToString = row2("CC_CreditCardNum").ToString Then
                                                    mdec_Amount = CDec(row2("Amount"))
                                                    ' A positive InvoiceLineItemID on a matched payment
                                                    ' is what makes the invoice prompt appear after the
                                                    ' pass.
                                                    If CInt(row2("InvoiceLineItemID")) > 0 Then
                                                        mbln_ShowInvoices = True
                                                    End If

                                                    mint_PaymentID = CInt(row2("PaymentID"))
                                                    ' The amount is passed as stored.
                                                    ' CreateInvoicePaymentAdjustment negates it, so a
                                                    ' 50.00 payment yields a -50.00 adjustment.
                                                    CreateInvoicePaymentAdjustment(SqlConnection1, lTrans, mdec_Amount, mint_InvoiceNum, mint_ProfileID, mint_PaymentID)
                                                    lary_InvoiceNums.Add(mint_InvoiceNum)
                                                End If
                                            Next

                                            'Commit Transaction
                                            lTrans.Commit()
                                            ' The payment is counted as refunded only after the
                                            ' commit succeeds. An exception in the commit lands in
                                            ' the Catch and lists it as not refunded instead.
                                            mary_ReturnIDs.Add(CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("CC_PaymentID").Value))
                                        Catch ex As Exception
                                            Dim lobj_Error As New IG_Error
                                            lobj_Error.ErrorDate = Date.Now.ToString
                                            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                                            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                                            lobj_Error.StackTrace = ex.StackTrace
                                            lobj_Error.ErrorMessage = ex.Message
                                            If Not ex.InnerException Is Nothing Then
                                                lobj_Error.InnerException = ex.InnerException.ToString
                                            End If
                                            lobj_Error.FormName = Me.Name
                                            lobj_Error.RecordError()
                                            ' The error is recorded before the rollback.
                                            ' Afterwards the row's ID goes to the not-refunded
                                            ' list and the loop carries on with the next row.
                                            IG_SQLTransaction.RollBackTransaction(lTrans, ex)
                                            mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("CC_PaymentID").Value))
                                        Finally
                                            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                                        End Try
                                    Else
                                        ' The card refund did not go through, so no adjustment is
                                        ' written for this row.
                                        mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row1, Xceed.Grid.CellRow).Cells("CC_PaymentID").Value))
                                    End If
                                End If
                            Next
                        End If
                    Next
                    ' The lists are delivered only when a form named frmCreditCardPayments is
                    ' open. Otherwise the results are kept only in this form's fields.
                    If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmCreditCardPayments") IsNot Nothing Then
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmCreditCardPayments"), frmCreditCardPayments).SetRefundedIDsToArrayList(mary_ReturnIDs)
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmCreditCardPayments"), frmCreditCardPayments).SetNotRefundedIDsToArrayList(mary_ReturnNotRefundedIDs)
                    End If
                Case CreditCardRefundModeEnum.EventSignUps
                    For Each row As Xceed.Grid.DataRow In dgEventSignUps.DataRows
                        ' Sign-ups pass 0 as the response ID and are handled row by row, with no
                        ' check for duplicates.
                        mbln_CanRefund = CheckForCCPaymentAndRefundIt(row, 0)
                        If mbln_CanRefund Then
                            SqlConnection1.Open()
                            Dim lTrans As SqlClient.SqlTransaction
                            lTrans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

                            Try
                                'Perform adjustment here if envolved with an invoice
                                mint_InvoiceNum = CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("InvoiceNum").Value)
                                ' With no invoice (0 or less), the transaction is committed with
                                ' nothing in it and the sign-up still counts as refunded.
                                If mint_InvoiceNum > 0 Then
                                    mint_ProfileID = CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("ProfileID").Value)
                                    ' Unlike card payments, every payment row of the invoice is
                                    ' adjusted here. Example: payments of 20.00 and 30.00 yield
                                    ' adjustments of -20.00 and -30.00.
                                    For Each row1 As DataRow In lo_Invoice.GetInvoicePaymentDataForAnInvoice(mint_InvoiceNum).Rows
                                        mdec_Amount = CDec(row1("Amount"))
                                        ' This check reads the LineItemID column, while the card
                                        ' payment branch reads InvoiceLineItemID.
                                        If CInt(row1("LineItemID")) > 0 Then
                                            mbln_ShowInvoices = True
                                        End If

                                        mint_PaymentID = CInt(row1("PaymentID"))
                                        CreateInvoicePaymentAdjustment(SqlConnection1, lTrans, mdec_Amount, mint_InvoiceNum, mint_ProfileID, mint_PaymentID)
                                        lary_InvoiceNums.Add(mint_InvoiceNum)
                                    Next
                                End If
                                'Commit Transaction
                                lTrans.Commit()
                                ' The sign-up ID is added only after the commit. Exceptions route
                                ' it to the not-refunded list instead.
                                mary_ReturnIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("EventSignUpID").Value))
                            Catch ex As Exception
                                Dim lobj_Error As New IG_Error
                                lobj_Error.ErrorDate = Date.Now.ToString
                                lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                                lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                                lobj_Error.StackTrace = ex.StackTrace
                                lobj_Error.ErrorMessage = ex.Message
                                If Not ex.InnerException Is Nothing Then
                                    lobj_Error.InnerException = ex.InnerException.ToString
                                End If
                                lobj_Error.FormName = Me.Name
                                lobj_Error.RecordError()
                                IG_SQLTransaction.RollBackTransaction(lTrans, ex)
                                mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("EventSignUpID").Value))
                            Finally
                                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                            End Try
                        Else
                            mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("EventSignUpID").Value))
                        End If
                    Next
                    If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain") IsNot Nothing Then
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).SetRefundedIDsToArrayList(mary_ReturnIDs)
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).SetNotRefundedIDsToArrayList(mary_ReturnNotRefundedIDs)
                    End If
                ' In this mode no invoice adjustments are made. Rows are only sorted into the two
                ' lists from the refund result.
                Case CreditCardRefundModeEnum.EventSignUpsHT
                    For Each row As Xceed.Grid.DataRow In dgEventSignUpsHT.DataRows
                        mbln_CanRefund = CheckForCCPaymentAndRefundIt(row, 0)
                        If mbln_CanRefund Then
                            mary_ReturnIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("EventSignUpID").Value))
                        Else
                            mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("EventSignUpID").Value))
                        End If
                    Next
                    If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain") IsNot Nothing Then
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).SetRefundedIDsToArrayList(mary_ReturnIDs)
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmEventsMain"), frmEventsMain).SetNotRefundedIDsToArrayList(mary_ReturnNotRefundedIDs)
                    End If
                Case CreditCardRefundModeEnum.OnlinePayments

                Case CreditCardRefundModeEnum.WebInput
                    For Each row As Xceed.Grid.DataRow In dgWebInput.DataRows
                        ' Skips any ResponseID already present in either list, so grid rows that
                        ' share a response are refunded once. The first row's outcome stands for
                        ' all of them.
                        If Not mary_ReturnIDs.Contains(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("ResponseID").Value)) And Not mary_ReturnNotRefundedIDs.Contains(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("ResponseID").Value)) Then
                            mbln_CanRefund = CheckForCCPaymentAndRefundIt(row, 0)
                            If mbln_CanRefund Then
                                mary_ReturnIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("ResponseID").Value))
                            Else
                                mary_ReturnNotRefundedIDs.Add(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("ResponseID").Value))
                            End If
                        End If
                    Next
                    ' Results go back to frmWebInputBrowser only when it is open.
                    If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmWebInputBrowser") IsNot Nothing Then
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmWebInputBrowser"), frmWebInputBrowser).SetRefundedIDsToArrayList(mary_ReturnIDs)
                        DirectCast(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmWebInputBrowser"), frmWebInputBrowser).SetNotRefundedIDsToArrayList(mary_ReturnNotRefundedIDs)
                    End If
            End Select
            ' Only the card payment and event sign-up branches set this flag, so the other modes
            ' never offer the invoice view.
            If mbln_ShowInvoices Then
                Dim lres As DialogResult = MessageBox.Show("Refund(s) has been processed and payment(s) adjusted.  " &
                                                           "Do you want to view the invoice(s) to perform additional adjustments?", "Success!",
                                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If lres = System.Windows.Forms.DialogResult.Yes Then
                    Dim lfrmInvoices As New frmInvoicesMain
                    lfrmInvoices.WindowState = FormWindowState.Maximized
                    lfrmInvoices.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                    ' The invoice numbers collected during the pass are joined by
                    ' IG_ArrayListHelper into the IN list. Example: invoices 10 and 11 give a
                    ' query for those two invoices.
                    lfrmInvoices.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" + IG_ArrayListHelper.ConvertArraylistToCommaSeperatedString(lary_InvoiceNums, False) + ")"
                    lfrmInvoices.ShowInSelvaTix()
                End If
            End If
            ' OK is set even when some rows were not refunded, because per-row outcomes are
            ' carried by the two ID lists.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception

            ' An error outside the per-row handlers, such as a failed Open or a bad cell cast,
            ' ends up here. It is logged and shown, and DialogResult is left unset so the form
            ' stays open.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Closes the dialog with Cancel and does nothing else.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Returns the WebInput rows for one response whose CreditCardNumber matches the LIKE pattern
    ''' 'ccid_%'. If nothing matches, the table is empty, not Nothing.
    ''' </summary>
    Private Function GetCCIDRow(ByVal ResponseID As Integer) As System.Data.DataTable
        Dim ldt_CardData As New DataTable
        Try
            Dim lobj_data As New IG_Data("")
            ' The adapter fills the table directly. The IG_Data object is disposed only on
            ' success, since the Catch rethrows without disposing it.
            lobj_data.GetDataAdapter("Select * From WebInput Where CreditCardNumber like 'ccid_%' And ResponseID = " & ResponseID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_CardData)
            lobj_data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return ldt_CardData
    End Function

    ''' <summary>
    ''' Clears the adjustment type data set and reloads it sorted by type name, so the drop-down
    ''' bound to it lists every type alphabetically.
    ''' </summary>
    Private Sub GetAdjustmentTypes()
        Try
            DsAdjustmentTypes1.Clear()
            daAdjustmentTypes.SelectCommand.CommandText = "Select * From AdjustmentType Order By AdjustmentType ASC"
            daAdjustmentTypes.Fill(DsAdjustmentTypes1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Locks the drop-down and replaces its data with a single "Not Applicable" row whose ID is 0.
    ''' The adjustment helpers then read 0 from SelectedValue and "Not Applicable" from the text.
    ''' </summary>
    Private Sub DisableAdjustmentTypes()
        Try
            ddAdjustmentType.Enabled = False
            DsAdjustmentTypes1.Clear()
            ' Every column of the new row is given a value before it is added to the
            ' AdjustmentType table.
            Dim rRow As DataRow = DsAdjustmentTypes1.Tables("AdjustmentType").NewRow
            rRow("AdjustmentTypeID") = 0
            rRow("AdjustmentType") = "Not Applicable"
            rRow("Descr") = ""
            rRow("GLAccountNum") = ""
            rRow("NormalBalance") = ""
            rRow("DateCreated") = Now
            rRow("DateChanged") = Now
            DsAdjustmentTypes1.Tables("AdjustmentType").Rows.Add(rRow)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a line item adjustment: the same as the payment version, except that PaymentID is 0
    ''' and InvoiceLineItemID carries the line. The amount is negated, so 25.00 is stored as -25.00.
    ''' </summary>
    Private Sub CreateInvoiceLineItemAdjustment(ByVal SQLConn As SqlClient.SqlConnection, ByVal Tran As SqlClient.SqlTransaction, ByVal Amount As Decimal, ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal LineItemID As Integer)
        Dim lobj_Adjustment As New IG_Adjustment
        Try
            lobj_Adjustment.AdjustmentAmount = -1 * Amount
            lobj_Adjustment.DateChanged = Now.ToString
            lobj_Adjustment.DateCreated = Now.ToString
            lobj_Adjustment.InvoiceNum = InvoiceNum
            lobj_Adjustment.Descr = txtRefundReason.Text
            lobj_Adjustment.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
            lobj_Adjustment.AdjustmentType = ddAdjustmentType.Text
            lobj_Adjustment.Refno = txtRefNo.Text
            lobj_Adjustment.ProfileID = ProfileID
            lobj_Adjustment.PaymentID = 0
            lobj_Adjustment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Adjustment.AdjustmentDate = Now.ToString
            lobj_Adjustment.BatchCreation = txtBatchNum.Text
            lobj_Adjustment.BatchPosting = ""
            lobj_Adjustment.ApplyDate = Now.ToString
            lobj_Adjustment.InvoiceLineItemID = LineItemID
            lobj_Adjustment.UnappliedPaymentID = 0
            ' The insert runs on the caller's connection and transaction, so it commits or rolls
            ' back together with the caller's other work.
            lobj_Adjustment.InsertAdjustment(SQLConn, Tran)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Builds and inserts one payment adjustment within the caller's open transaction. The reason,
    ''' reference, batch and type are read from the form's controls at the time of the call, so the
    ''' same values apply to every adjustment in one submit.
    ''' </summary>
    Private Sub CreateInvoicePaymentAdjustment(ByVal SQLConn As SqlClient.SqlConnection, ByVal Tran As SqlClient.SqlTransaction, ByVal Amount As Decimal, ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal PaymentID As Integer)
        Dim lobj_Adjustment As New IG_Adjustment
        Try
            ' Negates the amount: a payment of 50.00 becomes an adjustment of -50.00, offsetting
            ' the refunded payment on the invoice.
            lobj_Adjustment.AdjustmentAmount = -1 * Amount
            lobj_Adjustment.DateChanged = Now.ToString
            lobj_Adjustment.DateCreated = Now.ToString
            lobj_Adjustment.InvoiceNum = InvoiceNum
            lobj_Adjustment.Descr = txtRefundReason.Text
            ' SelectedValue comes from the adjustment type data set. After DisableAdjustmentTypes
            ' it is the placeholder 0.
            lobj_Adjustment.AdjustmentTypeID = CInt(ddAdjustmentType.SelectedValue)
            lobj_Adjustment.AdjustmentType = ddAdjustmentType.Text
            lobj_Adjustment.Refno = txtRefNo.Text
            lobj_Adjustment.ProfileID = ProfileID
            lobj_Adjustment.PaymentID = PaymentID
            lobj_Adjustment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Adjustment.AdjustmentDate = Now.ToString
            lobj_Adjustment.BatchCreation = txtBatchNum.Text
            lobj_Adjustment.BatchPosting = ""
            lobj_Adjustment.ApplyDate = Now.ToString
            ' Payment adjustments are tied to PaymentID rather than to a line item, so the line
            ' item and unapplied payment IDs stay 0.
            lobj_Adjustment.InvoiceLineItemID = 0
            lobj_Adjustment.UnappliedPaymentID = 0
            ' If the insert throws, the exception reaches the caller's Catch, which rolls back the
            ' whole row's transaction.
            lobj_Adjustment.InsertAdjustment(SQLConn, Tran)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
