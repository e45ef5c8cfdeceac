''' <summary>
''' Collects pending card payments in memory, then charges them as one merged charge per card
''' number. AddCreditCardPaymentTransactionToBatch is called once per payment to append a row to
''' mobj_DTCreditCardsToProcess. ProcessCardPaymentTransactionBatch then groups those rows by card
''' number and voids stored authorizations for cards that appear more than once. It charges each
''' group's total through IG_CreditCardProcessing and records the single outcome against every
''' CC_PaymentID in the group through IG_CCPayment. The batch table is shared state between the two
''' methods, and processing does not clear it.
''' </summary>
Public Class IG_CreditCardPaymentBatching


    ''' <summary>
    ''' Holds the rows added by AddCreditCardPaymentTransactionToBatch.
    ''' ProcessCardPaymentTransactionBatch reads these rows but never removes them, so each call
    ''' processes every row added so far.
    ''' </summary>
    Private mobj_DTCreditCardsToProcess As New dsCreditCardProcessingBatch.CreditCardProcessingBatchDataTable


    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Copies one payment's card, address and event details into a new batch row, removing any
    ''' single quotes from text fields; for example, O'Neil becomes ONeil. A text property that is
    ''' Nothing makes Replace throw, and the exception reaches the caller with no row added.
    ''' </summary>
    Public Sub AddCreditCardPaymentTransactionToBatch(ByVal CC_PaymentID As Integer, _
                                                      ByVal obj_CreditCardProcessingObject As IG_CreditCardProcessing)
        Try

            Dim row As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow = mobj_DTCreditCardsToProcess.NewCreditCardProcessingBatchRow()
            row.CC_PaymentID = CC_PaymentID
            row.Address1 = obj_CreditCardProcessingObject.Address1.Replace("'", "")
            row.Address2 = obj_CreditCardProcessingObject.Address2.Replace("'", "")
            row.City = obj_CreditCardProcessingObject.City.Replace("'", "")
            row.State = obj_CreditCardProcessingObject.State.Replace("'", "")
            row.Country = obj_CreditCardProcessingObject.Country.Replace("'", "")
            row.Zip = obj_CreditCardProcessingObject.Zip.Replace("'", "")
            row.Amount = obj_CreditCardProcessingObject.Amount
            row.CardNumber = obj_CreditCardProcessingObject.CardNumber.Replace("'", "")
            row.TypeOfCard = obj_CreditCardProcessingObject.TypeOfCard.Replace("'", "")
            row.SecurityCode = obj_CreditCardProcessingObject.SecurityCode.Replace("'", "")
            row.FirstName = obj_CreditCardProcessingObject.FirstName.Replace("'", "")
            row.LastName = obj_CreditCardProcessingObject.LastName.Replace("'", "")
            row.YearExpires = obj_CreditCardProcessingObject.YearExpires
            row.MonthExpires = obj_CreditCardProcessingObject.MonthExpires
            row.TPNOrderID = obj_CreditCardProcessingObject.TPNOrderID
            row.RevenueDescr = obj_CreditCardProcessingObject.RevenueDesc.Replace("'", "")
            row.RevenueItem = obj_CreditCardProcessingObject.RevenueItem.Replace("'", "")
            row.EventID = obj_CreditCardProcessingObject.EventID
            row.EventName = obj_CreditCardProcessingObject.EventName.Replace("'", "")
            row.ChangedBy = obj_CreditCardProcessingObject.ChangedBy.Replace("'", "")

            mobj_DTCreditCardsToProcess.Rows.Add(row)

        Catch ex As Exception

            Throw ex

        End Try
    End Sub
    ''' <summary>
    ''' Runs the whole batch against the card gateway identified by GatewayID. The work happens in a
    ''' fixed order: distinct card numbers first, then merged rows with summed amounts, then voids
    ''' for merged cards, then one charge per merged row. An exception stops the loop and is
    ''' rethrown, leaving cards that were already charged and recorded as they are.
    ''' </summary>
    Public Sub ProcessCardPaymentTransactionBatch(ByVal GatewayID As Integer)

        Try

            'Go through the credit cards to process and combine the totals for cards that are the same into 1 transaction
            'Build an array list of the distinct card numbers.
            Dim _arrayListOfCardsAdded As New ArrayList()

            For Each oTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow In mobj_DTCreditCardsToProcess.Rows

                ' Card numbers are compared upper-cased and trimmed, because ArrayList.Contains
                ' compares strings exactly. This list keeps each distinct number in first-seen
                ' order.
                Dim cardNumberUpper As String = oTransaction.CardNumber.ToUpper().Trim()

                If (Not _arrayListOfCardsAdded.Contains(cardNumberUpper)) Then
                    _arrayListOfCardsAdded.Add(cardNumberUpper)
                End If


            Next


            Dim _NewDTofTransactionsToProcess As New dsCreditCardProcessingBatch.CreditCardProcessingBatchDataTable()
            'Loop through the array and add the current transaction and the subsequent transactions the total
            For Each aCardNumber As String In _arrayListOfCardsAdded

                Dim intNumberOfTransactions As Integer = 0
                ' Creates one output row per distinct card; it starts detached and receives the
                ' data of the first matching row.
                Dim oNewTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow = _NewDTofTransactionsToProcess.NewCreditCardProcessingBatchRow()
                Dim obj_DataTier As New Belbenix.IG_Data("")
                Dim obj_AuthNet As New Belbenix.IG_AuthNet()

                Dim bFirstCardFound As Boolean = False

                For Each oTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow In mobj_DTCreditCardsToProcess.Rows

                    Dim cardNumberUpper As String = oTransaction.CardNumber.ToUpper().Trim()


                    If (cardNumberUpper = aCardNumber) Then
                        'Add the transaction to the list of transactions to process
                        intNumberOfTransactions = intNumberOfTransactions + 1

                        oNewTransaction.BeginEdit()

                        ' The first match supplies every column of the merged row, including its
                        ' CC_PaymentID and address; later matches only add their Amount. For
                        ' example, payments of 10.00 and 5.50 on the same card give one row with
                        ' the first payment's details and Amount 15.50.
                        If Not bFirstCardFound Then
                            'Add the transaction to the output and make the 
                            'total equal to only the first card found.
                            oNewTransaction.ItemArray = oTransaction.ItemArray
                            bFirstCardFound = True
                        Else

                            'Set the total for the credit card number equal to the total
                            'of the current total and all transactions with the same
                            'credit card number
                            oNewTransaction.Amount = oNewTransaction.Amount + oTransaction.Amount

                        End If
                        oNewTransaction.EndEdit()

                    End If


                Next
                'ADD THE NEW ROW WITH THE COMBINED TOTAL TO THE DATATABLE OBJECT
                _NewDTofTransactionsToProcess.Rows.Add(oNewTransaction)

                ' Voids run only when the card appeared more than once; a card used by a single
                ' payment keeps any authorization it has.
                If intNumberOfTransactions > 1 Then
                    'THERE WAS A DUPLICATE AUTHS. SO WE WOULD LATER THEN
                    'HAVE TO VOID THE TRANSACTIONS BECAUSE OF ANY PROCESSING

                    For Each oTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow In mobj_DTCreditCardsToProcess.Rows

                        If aCardNumber.ToUpper().Trim() = oTransaction.CardNumber.ToUpper().Trim() Then

                            ' Looks up the stored card number for this payment, then the
                            ' TransactionKey recorded for that card number in CC_Authorizations.
                            ' An empty key means there is nothing to void.
                            Dim ss_CardNumber As String = obj_DataTier.ExecuteScalarCommand("Select CardNum From CC_Payment Where CC_PaymentID = " & oTransaction.CC_PaymentID.ToString(), Belbenix.IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                            Dim ss_TransactionID As String = obj_DataTier.ExecuteScalarCommand("Select TransactionKey From CC_Authorizations Where CardNum = '" & ss_CardNumber.Replace("'", "''") & "'", Belbenix.IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                            If ss_TransactionID.Length > 0 Then
                                'WE FOUND AN AUTHORIZATION FOR THIS CARD SO WE WILL VOID THIS TRANSACTION
                                'AND WE WILL HAVE TO DELETE IT FROM CC_AUTHORIZATION TABLE.
                                Dim obj_CCGateway As New IG_CCGateway()
                                ' Gateway credentials are read for GatewayID and passed to
                                ' IG_AuthNet.VoidTransaction. The authorization rows for that card
                                ' number are then deleted, so the next matching payment finds no
                                ' key and is not voided a second time.
                                Dim dr_GatewayInformation As dsCCGateways.CCGatewaysRow = obj_CCGateway.GetCCGatewayDataRow(GatewayID)

                                obj_AuthNet.VoidTransaction(dr_GatewayInformation.AuthNet_APILogin, _
                                                            dr_GatewayInformation.AuthNet_APITranKey, _
                                                            ss_TransactionID)

                                obj_DataTier.ExecuteDeleteCommand("Delete From CC_Authorizations Where CardNum = '" & ss_CardNumber.Replace("'", "''") & "'", Nothing, Nothing)

                            End If


                        End If

                    Next

                End If

            Next

            ' Marks the merged rows as unchanged before the capture loop reads them.
            _NewDTofTransactionsToProcess.AcceptChanges()

            ' Each merged row becomes one IG_CreditCardProcessing request carrying the combined
            ' Amount and the current GatewayID. Some text fields are trimmed, while State, Zip and
            ' TypeOfCard are passed as stored.
            For Each oTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow In _NewDTofTransactionsToProcess.Rows
                'Loop through the NEW DT of combined transactions and begin capturing payments.

                With oTransaction
                    Dim obj_CreditcardprocessingObject As New Belbenix.IG_CreditCardProcessing()
                    Dim _TransactionResult As String = ""

                    obj_CreditcardprocessingObject.Address1 = .Address1.Trim()
                    obj_CreditcardprocessingObject.Address2 = .Address2.Trim()
                    obj_CreditcardprocessingObject.Amount = .Amount
                    obj_CreditcardprocessingObject.CardNumber = .CardNumber.Trim()
                    obj_CreditcardprocessingObject.City = .City.Trim()
                    obj_CreditcardprocessingObject.Country = .Country.Trim()
                    obj_CreditcardprocessingObject.FirstName = .FirstName.Trim()
                    obj_CreditcardprocessingObject.LastName = .LastName.Trim()
                    obj_CreditcardprocessingObject.MonthExpires = .MonthExpires
                    obj_CreditcardprocessingObject.SecurityCode = .SecurityCode.Trim()
                    obj_CreditcardprocessingObject.State = .State
                    obj_CreditcardprocessingObject.TPNOrderID = .TPNOrderID
                    obj_CreditcardprocessingObject.TypeOfCard = .TypeOfCard
                    obj_CreditcardprocessingObject.YearExpires = .YearExpires
                    obj_CreditcardprocessingObject.Zip = .Zip
                    obj_CreditcardprocessingObject.RevenueDesc = .RevenueDescr
                    obj_CreditcardprocessingObject.RevenueItem = .RevenueItem
                    obj_CreditcardprocessingObject.EventID = .EventID
                    obj_CreditcardprocessingObject.EventName = .EventName
                    obj_CreditcardprocessingObject.ChangedBy = .ChangedBy
                    obj_CreditcardprocessingObject.CCGatewayID = GatewayID

                    ' ProcessCreditCardPayment performs the charge. ProcessingResult and
                    ' ProcessedSuccessfully are read afterwards and apply to every payment merged
                    ' into this row.
                    obj_CreditcardprocessingObject.ProcessCreditCardPayment()
                    _TransactionResult = obj_CreditcardprocessingObject.ProcessingResult

                    For Each pTransaction As dsCreditCardProcessingBatch.CreditCardProcessingBatchRow In mobj_DTCreditCardsToProcess.Rows

                        Dim cardNumberUpper As String = pTransaction.CardNumber.ToUpper().Trim()

                        ' Finds the original payment rows for this card using the same
                        ' upper-cased, trimmed comparison used for grouping. The merged row keeps
                        ' the first payment's card number exactly as entered, so both sides are
                        ' normalized here.
                        If (cardNumberUpper.ToUpper().Trim() = oTransaction.CardNumber.ToUpper().Trim()) Then

                            Dim obj_CCPayment As New IG_CCPayment()

                            If (obj_CreditcardprocessingObject.ProcessedSuccessfully = True) Then


                                ' On success, each merged payment is recorded with the same result
                                ' text and the same reference, ccid_ followed by CCTransactionID.
                                ' For example, two payments charged together both get ccid_ plus
                                ' that one ID. On failure, the reference is an empty string.
                                obj_CCPayment.ProcessPayment(pTransaction.CC_PaymentID, _TransactionResult, "ccid_" & obj_CreditcardprocessingObject.CCTransactionID.ToString())

                            Else

                                'HERE THE CARD DID NOT GET PROCESSED SO WE NEED TO INSERT JUST
                                ' THE PAYMENT TRANSACTION HERE BUT NOT UPDATE IT AS A PASSED TRANSACTION.
                                obj_CCPayment.ProcessPayment(pTransaction.CC_PaymentID, _TransactionResult, "")

                            End If


                        End If

                    Next

                End With

            Next

        Catch ex As Exception

            Throw ex

        End Try
    End Sub

End Class
