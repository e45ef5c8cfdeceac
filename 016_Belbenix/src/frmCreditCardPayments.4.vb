' Lists credit card payments in a grid, lets the user pick rows and either send them for charging
' as one batch or delete stored-card rows, and exports the grid to a spreadsheet.
' GetSelectStatement supplies SQL that merges gateway transaction records (Method 1) with stored
' card payments (Method 2) into one row shape. Every refresh runs GetCreditCardPayments, then
' AddRefundDataToDataTable, then AddVoidDataToDataTable, whether it comes from preview, processing
' or deletion. Processing depends on the form-level flag mbol_CardsAreDecrypted and the gateway
' chosen in ddCCGateway. Deletion runs all selected rows in one transaction on the form's
' SqlConnection1.
Imports System.Data.SqlClient
Imports System.Linq
Imports BelreNo

Partial Public Class frmCreditCardPayments
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Returns the grid's query as plain text. Method 1 rows come from CC_Transaction and are
    ''' matched to other tables through the key 'ccid_' followed by the transaction ID, so ID 57
    ''' matches card-number columns holding 'ccid_57'. Many columns fall back from ID to
    ''' PaymentTransactionID, then to a default. Method 2 rows come from CC_Payment and drop any row
    ''' whose CardNum starts with 'ccid_', so a payment stored as a transaction reference is not
    ''' listed twice. UNION ALL takes its column names and order from the first branch, so both
    ''' branches must list columns in the same order.
    ''' </summary>
    Private Function GetSelectStatement() As String
        Dim ls_Statement As String = ""

        Try

            Dim lo_Xml As XElement

            ' The SQL is held in an XML literal so it can span many lines without concatenation.
            ' For the same reason the text avoids the < and & characters, which would be read as
            ' markup; it writes != and not(...) instead. Within the first branch, each address and
            ' contact column tries CC_Payment, then EventSignUpsHT, then EventSignUps (keyed by
            ' PaymentTransactionID), then CC_ContactInfo, and in some cases InvoicePayments,
            ' ending in ''. The CASE on Amount flips the sign for rows tied to a
            ' PaymentTransactionID, so 25.00 shows as -25.00.
            lo_Xml =
     <xml>
                                                                  with tmp_Data as 
            (
            Select
             Method = 1
            , Processed = Succeeded
            , TransactionResult = Result
            , PendingEventSignUpAcceptance = ISNULL((Select top 1 1 From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20)) ), 0) 
            , ASF = ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 Profile.ReportName from InvoicePayments Inner Join Profile On InvoicePayments.ProfileID = Profile.ProfileID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
            , CardNum = '************' + CardNumLast4Digits 
            , InvoiceNum = ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 InvoiceLineItem.InvoiceNum from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
            , RevenueItem = ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.ItemName from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
            , RevenueDescr = ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), ISNULL((select Top 1 RevenueItems.Descr from InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems On InvoiceLineItem.itemNum = RevenueItems.ItemNum where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), ''))
            , CC_GatewayID = CCGatewayID 
            , CC_PaymentID = ISNULL((select top 1 CC_Payment.CC_PaymentID From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '')
            , ProfileID = ISNULL((select Top 1 InvoicePayments.ProfileID from InvoicePayments where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), '')
            , PaymentHeaderID = ISNULL((select Top 1 InvoicePayments.PaymentHeaderID from InvoicePayments where InvoicePayments.CC_CreditCardNum= 'ccid_' + cast(ID as nvarchar(20))), '')
            , PaymentDate = TranDate 
            , Amount = Case When PaymentTransactionID != '' Then Amount * -1 Else Amount End
            , CardType as CardType
            , NameOnCard = ISNULL((select top 1 CC_Payment.NameOnCard From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.CC_NameOnCard From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.CC_NameOnCard From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Name From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_NameOnCard From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')))))
            , Address1 = ISNULL((select top 1 CC_Payment.Address1 From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.CC_BillingAddress From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.CC_BillingAddress From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Address1 From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingAddress1 From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')))))
            , Address2 =ISNULL((select top 1 CC_Payment.Address2 From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Address2 From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), IsNull((Select InvoicePayments.CC_BillingAddress2 From Invoicepayments Where InvoicePayments.CC_CreditCardNum = 'ccid_' + cast(ID as nvarchar(20))), '')))
            , City = ISNULL((select top 1 CC_Payment.City From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.CC_City From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.CC_City From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.City From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))))
            , State = ISNULL((select top 1 CC_Payment.State From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.CC_State From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.CC_State From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.State From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))))
            , Zip = ISNULL((select top 1 CC_Payment.Zip From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.CC_Zip From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.CC_Zip From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Zip From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))))
            , ZipExt = ISNULL((select top 1 CC_Payment.ZipExt From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.ZipExt From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))
            , Country = ISNULL((select top 1 CC_Payment.Country From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Country From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))
            , PIN = ISNULL((select top 1 CC_Payment.PIN From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '')
            , PhoneNum = ISNULL((select top 1 CC_Payment.PhoneNum From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUpsHT.Phone From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.Phone From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(PaymentTransactionID as nvarchar(20))), IsNull((Select Top 1 CC_ContactInfo.Phone From CC_ContactInfo Where CC_ContactInfo.CC_TransactionID = CC_Transaction.ID), ''))))
            , ValidThrough = ISNULL((select top 1 CC_Payment.ValidThrough From CC_Payment Where CC_Payment.CardNum = 'ccid_' + cast(ID as nvarchar(20))), '')
            , Notes = PurchaseDescr
            , DateCreated = TranDate 
            , DateChanged = TranDate 
            , ChangedBy = ProcessedBy 
            , CC_TransactionID = ID
            , EventID = ISNULL((Select Top 1 EventSignUpsHT.EventID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Where EventSignUps.CC_CardNumber = 'ccid_' + cast(ID as nvarchar(20))), 0))
            , BelbenixTransactionResponse = IsNull((BelbenixTransactionResponse), '')
            From CC_Transaction 

            UNION ALL

            Select 
             Method = 2 
            , Processed E
            , TransactionResult
            , PendingEventSignUp = 0
            , ASF = Profile.ReportName
            , CardNum
            , InvoiceNum = ISNULL((Select Top 1 InvoiceNumber From InvoicePayments Inner Join PaymentHeader ON PaymentHeader.PaymentHeaderID = InvoicePayments.PaymentHeaderID Where PaymentHeader.PaymentHeaderID = CC_Payment.PaymentHeaderID), 0) 
            , RevenueItem = ISNULL((Select Top 1 RevenueItems.ItemName From InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where InvoicePayments.PaymentHeaderID = CC_Payment.PaymentHeaderID), '')
            , RevenueDescr = ISNULL((Select Top 1 RevenueItems.Descr From InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Inner Join RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where InvoicePayments.PaymentHeaderID = CC_Payment.PaymentHeaderID), '')  
            , CC_GatewayID = ISNULL((Select CCGatewayID From PaymentTypes Inner Join PaymentHeader On PaymentTypes.PaymentTypeID = PaymentHeader.PaymentTypeID Where PaymentHeader.PaymentHeaderID = cc_Payment.PaymentHeaderID), 0)
            , CC_Payment.CC_PaymentID
            , CC_Payment.ProfileID
            , CC_Payment.PaymentHeaderID
            , CC_Payment.PaymentDate
            , CC_Payment.Amount
            , CC_Payment.CardType
            , CC_Payment.NameOnCard
            , CC_Payment.Address1
            , CC_Payment.Address2
            , CC_Payment.City
            , CC_Payment.State
            , CC_Payment.Zip
            , CC_Payment.ZipExt
            , CC_Payment.Country
            , CC_Payment.PIN
            , CC_Payment.PhoneNum
            , CC_Payment.ValidThrough
            , CC_Payment.Notes
            , CC_Payment.DateCreated
            , CC_Payment.DateChanged
            , CC_Payment.ChangedBy
            , CC_TransactionID = 0
            , EventID = Case When CardNum != '' Then ISNULL((Select Top 1 EventSignUpsHT.EventID From EventSignUpsHT Where EventSignUpsHT.CC_CardNumber = CardNum), IsNull((Select Top 1 EventSignUps.EventID From EventSignUps Where EventSignUps.CC_CardNumber = CardNum), 0)) Else 0 End
            , BelbenixTransactionResponse = ''
            From CC_Payment Left Outer Join Profile ON CC_Payment.ProfileID =  Profile.ProfileID
            Where not(left(CardNum, 5) = 'ccid_')
            )

            Select * from tmp_Data

                                                               </xml>

            ' Value returns the element's inner text with its line breaks kept, which is exactly
            ' the SQL between the tags.
            ls_Statement = lo_Xml.Value

        Catch ex As Exception
            Throw ex
        End Try

        Return ls_Statement
    End Function

    ''' <summary>
    ''' Reloads the grid in the same three steps used after processing and deletion, so the grid
    ''' looks the same however it was refreshed.
    ''' </summary>
    Private Sub cmdPreview_Click(sender As Object, e As System.EventArgs) Handles cmdPreview.Click
        Call GetCreditCardPayments()
        Call AddRefundDataToDataTable()
        Call AddVoidDataToDataTable()
    End Sub

    ''' <summary>
    ''' Marks every grid row as selected so that the process and delete actions apply to all of
    ''' them.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As System.EventArgs) Handles MenuItem1.Click
        Dim ll_Rows As Integer
        ll_Rows = 0

        ' The loop stops once the index passes the last row; with 3 rows it visits 0, 1 and 2, and
        ' with 0 rows it does nothing.
        Do Until ll_Rows > Me.dgCCPayments.DataRows.Count - 1
            Me.dgCCPayments.DataRows(ll_Rows).IsSelected = True
            ll_Rows = ll_Rows + 1
        Loop

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then checks the whole selection before anything is saved. A selected
    ''' Method 1 row aborts the action, and a selected row that is already processed triggers a
    ''' second confirmation. Only after that does it save grid edits and run the batch. Errors from
    ''' any step land in the handler below, which logs them and shows the message.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ll_Row As Integer
            Dim lbo_ThereIsAtLeastOneCardAlreadyProcessed As Boolean
            Dim ldl_Result As DialogResult

            lbo_ThereIsAtLeastOneCardAlreadyProcessed = False

            ldl_Result = MessageBox.Show("Are you sure you want to process the selected credit card payments?  This will also save any changes you have made.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If ldl_Result = Windows.Forms.DialogResult.Yes Then
                ll_Row = 0
                Do Until ll_Row > Me.dgCCPayments.DataRows.Count - 1
                    If Me.dgCCPayments.DataRows(ll_Row).IsSelected Then
                        ' Throwing here skips SaveCreditCardChanges and ProcessCreditCard
                        ' entirely, because those run only after the scan finishes.
                        If CInt(Me.dgCCPayments.DataRows(ll_Row).Cells("Method").Value) = 1 Then
                            Throw New Exception("You cannot re-process a card that has been processed with a method type of 1 (card number not stored)")
                        End If
                    End If

                    If Me.dgCCPayments.DataRows(ll_Row).IsSelected Then
                        ' Compares the text of Processed in upper case, so a Boolean True (text
                        ' "True") counts as processed. Any other value does not.
                        If Me.dgCCPayments.DataRows(ll_Row).Cells("Processed").Value.ToString.ToUpper = "TRUE" Then
                            lbo_ThereIsAtLeastOneCardAlreadyProcessed = True
                        End If
                    End If

                    ll_Row = ll_Row + 1
                Loop

                If lbo_ThereIsAtLeastOneCardAlreadyProcessed Then
                    ldl_Result = MessageBox.Show("At least one of the selected payments has already been processed.  Are you sure you want to process the selected credit card payments?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If ldl_Result = Windows.Forms.DialogResult.Yes Then
                        ' Saving comes before processing, as the prompt tells the user; the batch
                        ' itself reads its values from the grid cells.
                        SaveCreditCardChanges()
                        ProcessCreditCard()
                    End If
                Else
                    SaveCreditCardChanges()
                    ProcessCreditCard()
                End If

            End If

        Catch lo_Exception As Exception
            ' Records the failure with the user, database name and form name before showing the
            ' message, so the error survives after the dialog is closed.
            Dim lo_Error As IG_Error = New IG_Error
            lo_Error.ErrorDate = Date.Now.ToString
            lo_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lo_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lo_Error.StackTrace = lo_Exception.StackTrace
            lo_Error.ErrorMessage = lo_Exception.Message
            If lo_Exception.InnerException IsNot Nothing Then lo_Error.InnerException = lo_Exception.InnerException.ToString
            lo_Error.FormName = Me.Name
            lo_Error.RecordError()

            MessageBox.Show(lo_Exception.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached both after success and after a handled error, because the Catch above does not
        ' rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds one processing object per selected row from the grid cells and adds it to a batch
    ''' keyed by CC_PaymentID. It then sends the whole batch with the gateway ID chosen in
    ''' ddCCGateway and reloads the grid. Any exception while the rows are collected stops the batch
    ''' before it is sent and is passed up to MenuItem2_Click.
    ''' </summary>
    Private Sub ProcessCreditCard()
        Try
            Dim lo_IGTransactionBatching As IG_CreditCardPaymentBatching
            Dim li_X As Integer
            Dim lo_Data As IG_Data
            Dim lo_Enc As IG_Encryption
            Dim lo_CCProcess As IG_CreditCardProcessing
            Dim ls_StorageenNumber As String
            Dim ll_CCPaymentID As Integer
            Dim ll_ProfileID As Integer

            ' Requires the earlier decryption step to have succeeded, because masked card numbers
            ' below must be decrypted.
            If mbol_CardsAreDecrypted = False Then
                MessageBox.Show("You may not process any credit cards at this time as the decryption prcess failed.  Please close the form and try again later.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' A single batch collects every selected row, so all of them are sent by one call to
            ' ProcessCardPaymentTransactionBatch.
            lo_IGTransactionBatching = New IG_CreditCardPaymentBatching

            For li_X = 0 To Me.dgCCPayments.DataRows.Count - 1
                If Me.dgCCPayments.DataRows(li_X).IsSelected Then
                    'Make sure we end edit of the selected row before reading it
                    Me.dgCCPayments.DataRows(li_X).EndEdit()
                    ' Fresh data, encryption and processing objects for each row keep values from
                    ' one row from leaking into the next.
                    lo_Data = New IG_Data("")
                    lo_Enc = New IG_Encryption
                    lo_CCProcess = New IG_CreditCardProcessing
                    'Get the changed data from the grid to populate the object.
                    ls_StorageenNumber = ""
                    ' A value containing '*' is treated as masked, like '************1234'. The
                    ' stored CardNum is then read by CC_PaymentID and decrypted. Any other value
                    ' is used as typed in the grid.
                    If Me.dgCCPayments.DataRows(li_X).Cells("CardNum").Value.ToString.Contains("*") Then 'This is the masked card number.. so get it from the back end.
                        ls_StorageenNumber = lo_Data.ExecuteScalarCommand("Select CardNum from CC_Payment Where CC_PaymentID = " & CInt(Me.dgCCPayments.DataRows(li_X).Cells("CC_PaymentID").Value).ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                        ' This data object is finished once the scalar is read. A new one is
                        ' created further down for the event lookup.
                        lo_Data.Dispose()
                        lo_CCProcess.CardNumber = lo_Enc.Decrypt(ls_StorageenNumber.Trim)
                    Else
                        lo_CCProcess.CardNumber = Me.dgCCPayments.DataRows(li_X).Cells("CardNum").Value.ToString.Trim
                    End If

                    ' A number containing "ccid" in any case refers to a gateway transaction, not
                    ' a card. Such rows get no fields filled and are not added to the batch.
                    If lo_CCProcess.CardNumber.ToLower.Contains("ccid") Then
                    Else
                        lo_CCProcess.Address1 = Me.dgCCPayments.DataRows(li_X).Cells("Address1").Value.ToString.Trim
                        lo_CCProcess.Address2 = Me.dgCCPayments.DataRows(li_X).Cells("Address2").Value.ToString.Trim
                        ' Amount is assigned straight from the cell, relying on implicit
                        ' conversion; the query gives negative values for rows tied to an earlier
                        ' transaction.
                        lo_CCProcess.Amount = Me.dgCCPayments.DataRows(li_X).Cells("Amount").Value
                        lo_CCProcess.City = Me.dgCCPayments.DataRows(li_X).Cells("City").Value.ToString.Trim
                        lo_CCProcess.Country = Me.dgCCPayments.DataRows(li_X).Cells("Country").Value.ToString.Trim
                        ' The single NameOnCard cell is split into first and last name by the
                        ' processing object's helpers. ValidThrough is split the same way into
                        ' month here and year further down.
                        lo_CCProcess.FirstName = lo_CCProcess.ConvertNameOnCardToFirstName(Me.dgCCPayments.DataRows(li_X).Cells("NameOnCard").Value.ToString)
                        lo_CCProcess.LastName = lo_CCProcess.ConvertNameOnCardToLastName(Me.dgCCPayments.DataRows(li_X).Cells("NameOnCard").Value.ToString)
                        lo_CCProcess.MonthExpires = lo_CCProcess.ConvertValidThroughToExpiresMonth(Me.dgCCPayments.DataRows(li_X).Cells("ValidThrough").Value.ToString)
                        lo_CCProcess.SecurityCode = Me.dgCCPayments.DataRows(li_X).Cells("PIN").Value.ToString
                        lo_CCProcess.State = Me.dgCCPayments.DataRows(li_X).Cells("State").Value.ToString
                        ' The payment header ID is what is passed as MIVILIXOrderID.
                        lo_CCProcess.TPNOrderID = Me.dgCCPayments.DataRows(li_X).Cells("PaymentHeaderID").Value
                        lo_CCProcess.TypeOfCard = Me.dgCCPayments.DataRows(li_X).Cells("CardType").Value.ToString
                        lo_CCProcess.YearExpires = lo_CCProcess.ConvertValidThroughToExpiresYear(Me.dgCCPayments.DataRows(li_X).Cells("ValidThrough").Value.ToString)
                        lo_CCProcess.Zip = Me.dgCCPayments.DataRows(li_X).Cells("Zip").Value.ToString
                        lo_CCProcess.RevenueDesc = Me.dgCCPayments.DataRows(li_X).Cells("RevenueDescr").Value.ToString
                        lo_CCProcess.RevenueItem = Me.dgCCPayments.DataRows(li_X).Cells("RevenueItem").Value.ToString
                        lo_CCProcess.ChangedBy = Me.dgCCPayments.DataRows(li_X).Cells("ChangedBy").Value.ToString

                        'Get the event associated with this payment.  Usually this will be a registration form event.
                        lo_Data = New IG_Data("")
                        Dim ldt_EventList As New DataTable

                        ldt_EventList.Clear()
                        ' Finds events whose EventID appears in sign-ups referenced by line items
                        ' of this row's invoice. InvoiceNum goes through CInt, so a non-numeric
                        ' cell throws and stops the whole batch before anything is sent.
                        lo_Data.GetDataAdapter("SELECT * FROM EventList WHERE EventID IN (SELECT EventID FROM EventSignUps WHERE EventSignUpID IN (SELECT EventSignUpID FROM InvoiceLineItem WHERE InvoiceNum = " & CInt(Me.dgCCPayments.DataRows(li_X).Cells("InvoiceNum").Value) & "))", Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_EventList)
                        ' Only the first matching event is used; with no match, EventID and
                        ' EventName stay unset on the processing object.
                        If ldt_EventList.Rows.Count > 0 Then
                            lo_CCProcess.EventID = ldt_EventList.Rows(0)("EventID")
                            lo_CCProcess.EventName = ldt_EventList.Rows(0)("EventName").ToString
                        End If

                        lo_Data.Dispose()

                        'Now get the primary key unique identifier off the datagrid cell
                        ll_CCPaymentID = Me.dgCCPayments.DataRows(li_X).Cells("CC_PaymentID").Value


                        ' CC_PaymentID is the batch key, tying each result to its stored payment
                        ' row.
                        lo_IGTransactionBatching.AddCreditCardPaymentTransactionToBatch(ll_CCPaymentID, lo_CCProcess)
                    End If
                End If
            Next
            ' Despite the variable's name, it holds the CCGatewayID of the selected dropdown item.
            ' With nothing selected the cast yields Nothing and the Item call throws, so no batch
            ' is sent.
            ll_ProfileID = CType(Me.ddCCGateway.SelectedItem, DataRowView).Item("CCGatewayID")
            ' Sent only after every selected row was read, so each card in the selection goes
            ' through the same gateway.
            lo_IGTransactionBatching.ProcessCardPaymentTransactionBatch(ll_ProfileID)

            'REFRESH THE DATASET
            GetCreditCardPayments()
            ' The reload shows the processing results in the grid, in the same order of steps as
            ' the preview button.
            AddRefundDataToDataTable()
            AddVoidDataToDataTable()
        Catch exc As Exception
            ' Passes the failure to MenuItem2_Click, whose handler logs it and shows the message.
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid as currently shown, including refund and void rows added after the load, to
    ''' a spreadsheet file.
    ''' </summary>
    Private Sub cmdExcelExport_Click(sender As Object, e As System.EventArgs) Handles cmdExcelExport.Click
        Dim lo_Export As New IG_ExcelExport

        lo_Export.CreateExcelFileFromXceedGrid(Me.dgCCPayments)
        lo_Export = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the selected stored-card payments after confirmation. Only Method 2 rows are
    ''' deleted; selected Method 1 rows are passed over without notice. All deletions share one
    ''' transaction, so a failure on any row rolls back the ones already done.
    ''' </summary>
    Private Sub MenuItem3_Click(sender As Object, e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldl_Result As DialogResult
            Dim li_X As Integer
            Dim lo_Trans As SqlTransaction
            Dim lo_CCPayment As IG_CCPayment
            Dim ldt_Table As DataTable
            Dim lfrm_Refund As frmCreditCardRefunds
            Dim ldr_Row As dsCCPayments.CC_PaymentRow


            ldl_Result = MessageBox.Show("Are you sure you want to delete the selected Credit Card Payments?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            ' DialogResult.Yes converts to the text "Yes", so this test matches the Yes button.
            If ldl_Result.ToString = "Yes" Then
                li_X = 0
                SqlConnection1.Open()
                ' One transaction on the form's connection covers every deletion in the loop; each
                ' IG_CCPayment receives both the connection and the transaction.
                lo_Trans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

                Try
                    ldt_Table = New DataTable
                    lfrm_Refund = New frmCreditCardRefunds

                    lfrm_Refund.CreditCardRefundMode = frmCreditCardRefunds.CreditCardRefundModeEnum.CCPayments
                    Do Until li_X > Me.dgCCPayments.DataRows.Count - 1
                        If Me.dgCCPayments.DataRows(li_X).IsSelected Then
                            ' Only Method 2 rows have a CC_Payment record of their own; Method 1
                            ' rows are built from CC_Transaction.
                            If CInt(Me.dgCCPayments.DataRows(li_X).Cells("Method").Value) = 2 Then
                                'DELETE THE STORED CARD PAYMENT
                                lo_CCPayment = New IG_CCPayment
                                lo_CCPayment.CC_PaymentID = Me.dgCCPayments.DataRows(li_X).Cells("CC_PaymentID").Value
                                lo_CCPayment.DeleteCCPayment(SqlConnection1, lo_Trans)
                            End If
                        End If

                        li_X = li_X + 1
                    Loop


                    ' Commit runs once, after the loop, so the confirmation message appears only
                    ' when every selected row was deleted.
                    lo_Trans.Commit()
                    MessageBox.Show("Credit Card Payment Records Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch lo_Exception As Exception
                    Dim lo_Error As IG_Error = New IG_Error
                    lo_Error.ErrorDate = Date.Now.ToString
                    lo_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    lo_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    lo_Error.StackTrace = lo_Exception.StackTrace
                    lo_Error.ErrorMessage = lo_Exception.Message
                    If lo_Exception.InnerException IsNot Nothing Then lo_Error.InnerException = lo_Exception.InnerException.ToString
                    lo_Error.FormName = Me.Name
                    ' The error is logged first, then IG_SQLTransaction undoes every deletion made
                    ' so far in this transaction.
                    lo_Error.RecordError()

                    'ROLLBACK TRANSACTION
                    IG_SQLTransaction.RollBackTransaction(lo_Trans, lo_Exception)
                Finally
                    ' Closes the connection whether the transaction committed or rolled back, so
                    ' the next open on SqlConnection1 starts from a closed state.
                    If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                End Try
                ' The grid is reloaded after either outcome, so it shows what the database holds
                ' after a commit or a rollback.
                GetCreditCardPayments()
                AddRefundDataToDataTable()
                AddVoidDataToDataTable()
            End If
        Catch exc As Exception
            Throw exc
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
