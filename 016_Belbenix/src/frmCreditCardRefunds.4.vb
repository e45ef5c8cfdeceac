' Refunds the stored card payment behind one grid row of the refund form, and returns True only
' when a refund or a void was recorded as successful. The matching CC_Transaction row is found in
' a different way for each refund mode. Users with access type 2 for refund processing have the
' refund sent to the payment gateway named by the row's CCGatewayID. Every other user only gets a
' failed attempt recorded for manual follow-up. In both paths, the new transaction rows, the
' original payment's refund fields and any CRM contact go through one SqlTransaction on the form's
' SqlConnection1, and a notice is shown after the commit.
Option Strict Off
Imports Belbenix.CS_System
Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmCreditCardRefunds
    Inherits WC_WindowsForm

    ''' <summary>
    ''' The result comes from the last row handled. A failed gateway call, a failed void or the
    ''' no-permission path yields False. An exception is logged where possible, the database work is
    ''' rolled back and the exception is rethrown, so callers must handle both the Boolean and a
    ''' thrown exception. intCCID is read only in CCPayments mode.
    ''' </summary>
    Private Function CheckForCCPaymentAndRefundIt(ByVal row As Xceed.Grid.DataRow, Optional ByVal intCCID As Integer = 0) As Boolean
        Try
            Dim dtb_Rows As New DataTable
            Dim drow_Row As DataRow
            Dim objData As New IG_Data("")
            Dim objGateway As New IG_CCGateway
            Dim drowGateway As dsCCGateways.CCGatewaysRow
            Dim sec As New IG_UserSecurity

            ' Each mode fills dtb_Rows with the original CC_Transaction rows, and everything below
            ' uses those rows. The grid columns the modes read differ: CC_CardNumber, ResponseID
            ' or CC_CreditCardNum.
            Select Case mobj_CreditCardRefundMode
                Case CreditCardRefundModeEnum.EventSignUps, CreditCardRefundModeEnum.EventSignUpsHT
                    ' The cell value holds a five-character prefix before the numeric transaction
                    ' ID, so Remove(0, 5) strips it. For example, "ccid_42" becomes "42" and then
                    ' 42. A remainder that is not numeric makes CInt throw, and the outer Catch
                    ' rethrows it.
                    objData.GetDataAdapter("Select * From CC_Transaction Where ID = " & CInt(row.Cells("CC_CardNumber").Value.ToString.Remove(0, 5)), Nothing, Nothing, CommandType.Text, Nothing).Fill(dtb_Rows)
                Case CreditCardRefundModeEnum.WebInput
                    Dim objData1 As New IG_Data("")
                    Dim IDForRefund As String = ""
                    ' For web input the card reference is looked up by ResponseID, and only values
                    ' starting with "ccid_" match. That same five-character prefix is stripped on
                    ' the next query.
                    IDForRefund = objData1.ExecuteScalarCommand("Select CreditCardNumber From WebInput Where CreditCardNumber like 'ccid_%' And ResponseID = " & CInt(row.Cells("ResponseID").Value), IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    objData1.Dispose()
                    objData.GetDataAdapter("Select * From CC_Transaction Where ID = " & CInt(IDForRefund.Remove(0, 5)), Nothing, Nothing, CommandType.Text, Nothing).Fill(dtb_Rows)
                Case CreditCardRefundModeEnum.CCPayments
                    ' CCPayments mode uses the caller's intCCID directly. With the default of 0,
                    ' the query looks up ID 0.
                    objData.GetDataAdapter("Select * From CC_Transaction Where ID = " & intCCID, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtb_Rows)
                Case CreditCardRefundModeEnum.OnlinePayments
                    objData.GetDataAdapter("Select * From CC_Transaction Where ID = " & CInt(row.Cells("CC_CreditCardNum").Value.ToString.Remove(0, 5)), Nothing, Nothing, CommandType.Text, Nothing).Fill(dtb_Rows)
            End Select

            ' The adapter has already filled dtb_Rows, so the data object can be disposed while
            ' the loaded rows stay usable.
            objData.Dispose()

            ' Only access type 2 on the refund-processing security element leads to a real gateway
            ' call. Any other value goes to the Else branch, which records a manual-refund entry
            ' instead.
            If sec.GetAccessTypeForSecurityElementandUserRoleID(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, sec.CreditCardRefundProcessing) = 2 Then
                If dtb_Rows.Rows.Count > 0 Then
                    ' These four flags are built up across the loop and then read together to
                    ' choose the notice shown after the commit. authnetVoid means a successful
                    ' void was recorded. ccPaymentRefunded means the refund result contained
                    ' "Success.".
                    Dim authnetVoid As Boolean = False
                    Dim ccPaymentRefunded As Boolean = False
                    Dim CallAuthNetVoid As Boolean = False
                    Dim ccPaymentVoid As Boolean = False
                    SqlConnection1.Open()
                    ' All inserts, updates and the CRM contact call below run on this transaction,
                    ' so they either commit together or are rolled back together in the Catch.
                    Dim transaction As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                    Try
                        For Each drow_Row In dtb_Rows.Rows ' this rowCollection will have only 1 record..ok for a while
                            Dim objCCProcessing As New IG_CreditCardProcessing
                            Dim objCCTransaction1 As New IG_CCTransaction
                            Dim objCCTransaction2 As New IG_CCTransaction
                            ' The gateway row's GatewayTypeID picks which processing call is made
                            ' and which credentials are copied into objCCProcessing.
                            drowGateway = objGateway.GetCCGatewayDataRow(CType(drow_Row("CCGatewayID"), Integer))
                            If drowGateway.GatewayTypeID = 1 Then
                                ' Gateway type 1 needs the API login, which is lowercased and
                                ' trimmed, the transaction key, the original gateway
                                ' TransactionID, the last four card digits and the amount.
                                objCCProcessing.AuthNetUsername = drowGateway.AuthNet_APILogin.ToLower.Trim
                                objCCProcessing.AuthNetTransactionKey = drowGateway.AuthNet_APITranKey.Trim
                                objCCProcessing.TransactionID = drow_Row("TransactionID").ToString
                                objCCProcessing.CardNumber = drow_Row("CardNumLast4Digits").ToString
                                objCCProcessing.Amount = drow_Row("Amount")
                                objCCProcessing.ProcessAuthNetCreditCardRefund()
                                CallAuthNetVoid = True
                            ElseIf drowGateway.GatewayTypeID = 3 Then
                                objCCProcessing.PayPalUsername = drowGateway.PayPal_Username.Trim
                                objCCProcessing.PayPalIPAddress = drowGateway.PayPal_IP.Trim
                                objCCProcessing.TransactionID = drow_Row("TransactionID").ToString
                                ' Gateway type 3 sends only the original TransactionID. The other
                                ' arguments are passed as the fixed values shown.
                                objCCProcessing.ProcessPayPalCreditCardRefund(CType(1, com.paypal.soap.api.RefundPurposeTypeCodeType), "", 0R)
                                CallAuthNetVoid = True
                            ElseIf drowGateway.GatewayTypeID = 5 Then
                                ' Gateway types 5 and 6 use the local CC_Transaction ID. Type 6
                                ' also passes the gateway TransactionID as its reference number,
                                ' and neither type sets CallAuthNetVoid.
                                objCCProcessing.CCTransactionID = drow_Row("ID").ToString
                                objCCProcessing.ProcessPayPointCreditCardRefund()
                            ElseIf drowGateway.GatewayTypeID = 6 Then
                                objCCProcessing.CCTransactionID = drow_Row("ID").ToString
                                objCCProcessing.CardConnectReferenceNumber = drow_Row("TransactionID").ToString
                                objCCProcessing.ProcessCardConnectCreditCardRefund()
                            End If
                            ' Gateway type 2 is never sent online. It gets a failed record with
                            ' fixed text, and CallAuthNetVoid is set so that the could-not-refund
                            ' notice can appear.
                            If drowGateway.GatewayTypeID = 2 Then
                                objCCTransaction1.TransactionID = "0"
                                objCCTransaction1.AuthorizationCode = "0"
                                objCCTransaction1.Result = "Cannot refund TPN transactions online.  Please process refund manually."
                                objCCTransaction1.Succeeded = 0
                                ccPaymentRefunded = False
                                CallAuthNetVoid = True
                            Else
                                ' The gateway's own TransactionID, AuthorizationCode and
                                ' ProcessingResult are copied onto the new record, so the refund
                                ' row keeps the gateway's reply and not the original payment's
                                ' values.
                                objCCTransaction1.TransactionID = objCCProcessing.TransactionID
                                objCCTransaction1.AuthorizationCode = objCCProcessing.AuthorizationCode
                                objCCTransaction1.Result = objCCProcessing.ProcessingResult

                                ' Success is judged only by the case-sensitive substring
                                ' "Success." in the processing result, so any other wording counts
                                ' as a failure.
                                If objCCProcessing.ProcessingResult.Contains("Success.") Then
                                    objCCTransaction1.Succeeded = 1
                                    ccPaymentRefunded = True
                                Else
                                    objCCTransaction1.Succeeded = 0
                                    ccPaymentRefunded = False
                                End If
                            End If
                            ' The remaining fields are copied from the original payment, so the
                            ' refund row carries the same card type, method, amount, last four
                            ' digits, IP and gateway. PaymentTransactionID links it back to the
                            ' original ID.
                            objCCTransaction1.TranDate = DateTime.Now.ToString
                            objCCTransaction1.CardType = drow_Row("CardType").ToString
                            objCCTransaction1.ProcessMethod = drow_Row("ProcessMethod").ToString
                            objCCTransaction1.Amount = drow_Row("Amount")
                            objCCTransaction1.CardNumLast4Digits = drow_Row("CardNumLast4Digits").ToString
                            objCCTransaction1.IPAddress = drow_Row("IPAddress").ToString
                            objCCTransaction1.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objCCTransaction1.CCGatewayID = CType(drow_Row("CCGatewayID"), Integer)
                            objCCTransaction1.RefundReason = txtRefundReason.Text.Trim
                            objCCTransaction1.PaymentTransactionID = drow_Row("ID").ToString
                            objCCTransaction1.PurchaseDescr = drow_Row("PurchaseDescr").ToString
                            ' The link columns depend on the mode. WebInput stores the grid's
                            ' ResponseID, and both event sign-up modes store EventSignUpID.
                            If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.WebInput Then
                                objCCTransaction1.WebInputResponseID = CType(row.Cells("ResponseID").Value, Integer)
                            End If
                            If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUps Or _
                                mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUpsHT Then
                                objCCTransaction1.EventSignUpID = CType(row.Cells("EventSignUpID").Value, Integer)
                            End If
                            ' When the cell lookup for ProfileID returns Nothing, ProfileID is
                            ' stored as 0 instead of being read from the cell.
                            If row.Cells("ProfileID") Is Nothing Then
                                objCCTransaction1.ProfileID = 0
                            Else
                                objCCTransaction1.ProfileID = CType(row.Cells("ProfileID").Value, Integer)
                            End If
                            ' Only a failed gateway type 1 refund whose result contains "(54)"
                            ' goes on to the void attempt. Every other outcome sets ccPaymentVoid
                            ' in the Else branch below.
                            If objCCTransaction1.Succeeded = 0 And (drowGateway.GatewayTypeID = 1 And objCCTransaction1.Result.Contains("(54)")) Then
                                Dim objCCTransaction3 As New IG_CCTransaction
                                Dim objCCProcessing1 As New IG_CreditCardProcessing
                                'ok..if refund appears to have failed because transaction is unsettled, call Authnet Void
                                If drowGateway.GatewayTypeID = 1 Then
                                    objCCProcessing1.AuthNetUsername = drowGateway.AuthNet_APILogin.ToLower.Trim
                                    objCCProcessing1.AuthNetTransactionKey = drowGateway.AuthNet_APITranKey.Trim
                                    objCCProcessing1.TransactionID = drow_Row("TransactionID").ToString
                                    objCCProcessing1.ProcessAuthNetCreditCardVoid()
                                    ccPaymentVoid = True
                                ElseIf drowGateway.GatewayTypeID = 3 Then
                                    objCCProcessing1.PayPalUsername = drowGateway.PayPal_Username.Trim
                                    objCCProcessing1.PayPalIPAddress = drowGateway.PayPal_IP.Trim
                                    objCCProcessing1.TransactionID = drow_Row("TransactionID").ToString
                                    objCCProcessing1.ProcessPayPalCreditCardVoid()
                                    ccPaymentVoid = True
                                End If
                                objCCTransaction3.TransactionID = objCCProcessing1.TransactionID
                                objCCTransaction3.AuthorizationCode = objCCProcessing1.AuthorizationCode
                                objCCTransaction3.Result = objCCProcessing1.ProcessingResult

                                ' A void counts as successful only when its result contains "
                                ' successfully ", with the spaces on both sides.
                                If objCCProcessing1.ProcessingResult.Contains(" successfully ") Then
                                    objCCTransaction3.Succeeded = 1
                                Else
                                    objCCTransaction3.Succeeded = 0
                                End If
                                ' The void record copies the same original-payment fields as the
                                ' refund record and takes the ProfileID already resolved for it.
                                ' Void = 1 marks it as a void rather than a refund.
                                objCCTransaction3.TranDate = DateTime.Now.ToString
                                objCCTransaction3.CardType = drow_Row("CardType").ToString
                                objCCTransaction3.ProcessMethod = drow_Row("ProcessMethod").ToString
                                objCCTransaction3.Amount = drow_Row("Amount")
                                objCCTransaction3.CardNumLast4Digits = drow_Row("CardNumLast4Digits").ToString
                                objCCTransaction3.IPAddress = drow_Row("IPAddress").ToString
                                objCCTransaction3.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                                objCCTransaction3.CCGatewayID = CType(drow_Row("CCGatewayID"), Integer)
                                objCCTransaction3.RefundReason = txtRefundReason.Text.Trim
                                objCCTransaction3.PaymentTransactionID = drow_Row("ID").ToString
                                objCCTransaction3.PurchaseDescr = drow_Row("PurchaseDescr").ToString
                                If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.WebInput Then
                                    objCCTransaction3.WebInputResponseID = CType(row.Cells("ResponseID").Value, Integer)
                                End If
                                If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUps Or _
                                    mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUpsHT Then
                                    objCCTransaction3.EventSignUpID = CType(row.Cells("EventSignUpID").Value, Integer)
                                End If
                                objCCTransaction3.ProfileID = objCCTransaction1.ProfileID
                                objCCTransaction3.Void = 1
                                ' Only a successful void is written. Setting authnetVoid then
                                ' skips the insert of the failed refund attempt and the CRM
                                ' contact step. A failed void leaves authnetVoid False, so the
                                ' failed refund row is stored instead.
                                If objCCTransaction3.Succeeded = 1 Then
                                    'reset transaction as thus far having succeeded
                                    objCCTransaction3.InsertCC_Transaction(SqlConnection1, transaction)
                                    authnetVoid = True
                                    ' objCCTransaction2 updates the original payment's refund
                                    ' fields, not a new row. RefundRequired 0 marks the payment as
                                    ' settled by the void, with one attempt and no manual
                                    ' processing.
                                    objCCTransaction2.ID = CType(drow_Row("ID"), Integer)
                                    objCCTransaction2.RefundReason = txtRefundReason.Text.Trim
                                    If objCCTransaction3.Succeeded = 0 Then
                                        CheckForCCPaymentAndRefundIt = False
                                        objCCTransaction2.RefundRequired = 1
                                    Else
                                        CheckForCCPaymentAndRefundIt = True
                                        objCCTransaction2.RefundRequired = 0
                                    End If

                                    objCCTransaction2.RefundAttempts = 1
                                    objCCTransaction2.ManuallyProcessed = 0
                                    objCCTransaction2.ProfileID = objCCTransaction1.ProfileID
                                    objCCTransaction2.UpdateCC_TransactionRefundData(SqlConnection1, transaction)
                                End If
                            Else
                                ccPaymentVoid = True
                            End If
                            ' Without a successful void, the refund attempt is inserted and the
                            ' original payment is updated. RefundRequired is the inverse of
                            ' Succeeded, so a failed attempt leaves the payment flagged for a
                            ' refund.
                            If Not authnetVoid Then
                                objCCTransaction1.InsertCC_Transaction(SqlConnection1, transaction)
                                objCCTransaction2.ID = CType(drow_Row("ID"), Integer)
                                objCCTransaction2.RefundReason = txtRefundReason.Text.Trim
                                If objCCTransaction1.Succeeded = 0 Then
                                    CheckForCCPaymentAndRefundIt = False
                                    objCCTransaction2.RefundRequired = 1
                                Else
                                    CheckForCCPaymentAndRefundIt = True
                                    objCCTransaction2.RefundRequired = 0
                                End If

                                objCCTransaction2.RefundAttempts = 1
                                objCCTransaction2.ManuallyProcessed = 0
                                objCCTransaction2.ProfileID = objCCTransaction1.ProfileID
                                objCCTransaction2.UpdateCC_TransactionRefundData(SqlConnection1, transaction)
                            End If
                            ' The CRM contact step runs inside the same transaction, so a failure
                            ' there rolls back the refund records written above.
                            If Not ccPaymentRefunded And Not authnetVoid Then
                                'will skip this if this was called from Void Transaction check/code ...even if the check was not successful...program will have already set up attempt for
                                'manual processing
                                InsertContactInfo(row, CType(drow_Row("ID"), Integer), objCCTransaction1.WebInputResponseID, SqlConnection1, transaction) 'add/edit contact and company (as necessary) for failed transactions to CRM
                            End If

                        Next
                        ' The commit comes before any notice is shown. Example: gateway type 1
                        ' with a failed refund whose result lacks "(54)" ends with refunded False,
                        ' authnetVoid False, CallAuthNetVoid True and ccPaymentVoid True, which
                        ' gives the first notice. The same refund with "(54)" followed by a
                        ' successful void sets authnetVoid True, which gives the second notice.
                        transaction.Commit()
                        If Not ccPaymentRefunded And Not authnetVoid And CallAuthNetVoid And ccPaymentVoid Then
                            System.Windows.Forms.MessageBox.Show("This transaction could not be refunded or voided. It has been added to the Manual Credit Card Refund Processing screen for your reference until you are able to complete the refund at a later time.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ElseIf Not ccPaymentRefunded And authnetVoid And CallAuthNetVoid And ccPaymentVoid Then
                            System.Windows.Forms.MessageBox.Show("This transaction has been VOIDED and the credit card will not be charged. The attempted refund could not be completed because the charge had not yet settled. No further action is required.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        ElseIf ccPaymentRefunded And Not authnetVoid And CallAuthNetVoid And Not ccPaymentVoid Then
                            System.Windows.Forms.MessageBox.Show("Credit Card payment refunded.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    Catch ex As Exception
                        ' The failure is recorded with the user, database, form name, stack trace
                        ' and any inner exception. Only then is the transaction rolled back and
                        ' the exception rethrown to the caller.
                        Dim objError As New IG_Error
                        objError.ErrorDate = DateTime.Now.ToString
                        objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                        objError.StackTrace = ex.StackTrace
                        objError.ErrorMessage = ex.Message
                        If Not ex.InnerException Is Nothing Then
                            objError.InnerException = ex.InnerException.ToString
                        End If
                        objError.FormName = Name
                        objError.RecordError()
                        Belbenix.IG_SQLTransaction.RollBackTransaction(transaction, ex)
                        CheckForCCPaymentAndRefundIt = False
                        Throw ex
                    Finally
                        ' The Finally block closes the shared connection on both success and
                        ' failure, so the next call can open it again.
                        If SqlConnection1.State = ConnectionState.Open Then
                            SqlConnection1.Close()
                        End If
                    End Try

                End If
            Else
                ' Without refund permission, the first loaded row is used as the original payment.
                ' The result is always False here because no refund is attempted.
                If dtb_Rows.Rows.Count > 0 Then
                    drow_Row = dtb_Rows.Rows(0)
                End If
                CheckForCCPaymentAndRefundIt = False
                SqlConnection1.Open()
                Dim transaction As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

                Dim objCCProcessing As New IG_CreditCardProcessing
                Dim objCCTransaction1 As New IG_CCTransaction
                Dim objCCTransaction2 As New IG_CCTransaction
                drowGateway = objGateway.GetCCGatewayDataRow(CType(drow_Row("CCGatewayID"), Integer))

                ' The record is written with fixed TransactionID and AuthorizationCode values of
                ' "0", Succeeded 0 and an explanatory result text. The other fields are copied
                ' from the original payment, just as in the gateway path.
                objCCTransaction1.TransactionID = "0"
                objCCTransaction1.AuthorizationCode = "0"
                objCCTransaction1.Result = "Insufficient user security authorization to issue a refund.  Please process refund manually."
                objCCTransaction1.Succeeded = 0
                objCCTransaction1.TranDate = DateTime.Now.ToString
                objCCTransaction1.CardType = drow_Row("CardType").ToString
                objCCTransaction1.ProcessMethod = drow_Row("ProcessMethod").ToString
                objCCTransaction1.Amount = drow_Row("Amount")
                objCCTransaction1.CardNumLast4Digits = drow_Row("CardNumLast4Digits").ToString
                objCCTransaction1.IPAddress = drow_Row("IPAddress").ToString
                objCCTransaction1.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objCCTransaction1.CCGatewayID = CType(drow_Row("CCGatewayID"), Integer)
                objCCTransaction1.RefundReason = txtRefundReason.Text.Trim
                objCCTransaction1.PaymentTransactionID = drow_Row("ID").ToString
                objCCTransaction1.PurchaseDescr = drow_Row("PurchaseDescr").ToString
                If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.WebInput Then
                    objCCTransaction1.WebInputResponseID = CType(row.Cells("ResponseID").Value, Integer)
                End If
                If mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUps Or _
                                    mobj_CreditCardRefundMode = CreditCardRefundModeEnum.EventSignUpsHT Then
                    objCCTransaction1.EventSignUpID = CType(row.Cells("EventSignUpID").Value, Integer)
                End If
                ' The ProfileID rule matches the gateway path: a lookup that returns Nothing gives
                ' 0.
                If row.Cells("ProfileID") Is Nothing Then
                    objCCTransaction1.ProfileID = 0
                Else
                    objCCTransaction1.ProfileID = CType(row.Cells("ProfileID").Value, Integer)
                End If
                ' The failed-attempt row and the original payment's update share one transaction.
                ' RefundRequired = 1 leaves the payment flagged as still needing a refund.
                objCCTransaction1.InsertCC_Transaction(SqlConnection1, transaction)
                objCCTransaction2.ID = CType(drow_Row("ID"), Integer)
                objCCTransaction2.RefundReason = txtRefundReason.Text.Trim
                objCCTransaction2.RefundRequired = 1
                objCCTransaction2.RefundAttempts = 1
                objCCTransaction2.ManuallyProcessed = 0
                objCCTransaction2.ProfileID = objCCTransaction1.ProfileID
                objCCTransaction2.UpdateCC_TransactionRefundData(SqlConnection1, transaction)
                ' This branch commits and closes the connection itself before the information
                ' message is shown.
                transaction.Commit()
                SqlConnection1.Close()

                System.Windows.Forms.MessageBox.Show("You do not have the security authorization to issue a payment refund for the item you are deleting.  Please issue the refund manually.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Exceptions from either path, including ones the inner Catch has already rethrown,
            ' pass on to the caller unchanged.
            Throw ex
        End Try
    End Function

End Class
