' Loads invoice line items, invoice payments or unapplied payments from the database as
' WC_AdjustmentSourceTransaction objects. Each public method picks a SELECT text by transaction
' type and appends a WHERE clause built from its integer arguments. It then opens a reader through
' WC_Data and maps each row with MapDataReaderToObject. Each object's current values are recorded
' as its originals before it is added to the result list. The preview method runs the same queries
' limited to TOP 1, and neither method keeps state between calls.
Imports System.Data.SqlClient
Imports Telerik.Windows.Controls.GridView
Imports WelviNo
Imports WelviNo.WC_Transaction


''' <summary>
''' Holds no fields, so one instance can serve any number of calls; each call creates and disposes
''' its own WC_Data.
''' </summary>
Public Class WC_AdjustmentSourceTransactionManager


#Region " Properties "
#End Region


#Region " Public Methods "


    ''' <summary>
    ''' Returns an empty list when both InvoiceNum and ProfileID are zero or negative, even for
    ''' UnappliedPayment with a positive UnappliedPaymentId, because the guard below ignores that
    ''' argument.
    ''' </summary>
    Public Function GetAdjustmentSourceTransactions(ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal TransactionType As TransactionType, Optional ByVal UnappliedPaymentId As Integer = 0) As List(Of WC_AdjustmentSourceTransaction)

        Dim new_TransList As New List(Of WC_AdjustmentSourceTransaction)

        'Set data object
        Dim objData As New WC_Data("")
        Try

            ' Both keys are tested before any SQL is built; if neither is positive the list comes
            ' back empty and no query runs.
            If InvoiceNum > 0 Or ProfileID > 0 Then
                Dim SQL As String = ""

                Select Case TransactionType
                    Case TransactionType.InvoiceLineItem
                        ' The SELECT text is added as the element's text content and read back
                        ' through Value, so the multi-line SQL keeps its layout.
                        Dim xml_Filter As New XElement("xml")
                        ' Every column is aliased to a property name that MapDataReaderToObject
                        ' checks for, and AmountToAdjust is always returned as 0 for the caller to
                        ' fill in.
                        xml_Filter.Add("
Select 
Descr = InvoiceLineItem_Descr
, TransactionType = 'InvoiceLineItem'
, OriginalTransactionAmount = InvoiceLineItem_Amount
, AdjustedTransactionAmountRemaining = AdjustedAmountDue
, AmountToAdjust = 0 
, OriginalTransactionCode = RevenueItems_ItemName
, OriginalTransactionID =  InvoiceLineItem_LineItemID
, OriginalTransactionApplyDate = InvoiceLineItem_ApplyDate
, OriginalTransactionInvoiceNum = InvoiceLineItem_InvoiceNum
, OriginalTransactionProfileID = Invoice_ProfileID
From Invoice_View

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""

                        ' InvoiceNum takes precedence: with InvoiceNum 1005 and ProfileID 7 the
                        ' clause is " Where InvoiceLineItem_InvoiceNum = 1005" and the profile is
                        ' not used.
                        If InvoiceNum > 0 Then
                            whereClause = " Where InvoiceLineItem_InvoiceNum = " & InvoiceNum.ToString
                        Else
                            whereClause = " Where Invoice_ProfileID = " & ProfileID.ToString
                        End If

                        ' The clause starts with a space, so it joins the trailing whitespace of
                        ' the SELECT text without running words together.
                        SQL = xml_Filter.Value & whereClause

                    Case TransactionType.InvoicePayment
                        Dim xml_Filter As New XElement("xml")
                        ' Only this query also returns CreditCardType, PaymentTypeID and
                        ' CreditCardNum; for the other types the mapper finds no such columns and
                        ' leaves those properties unset.
                        xml_Filter.Add("

Select 
Descr = ltrim(rtrim(PaymentTypes_Descr))
, TransactionType = 'InvoicePayment'
, OriginalTransactionAmount = InvoicePayments_Amount
, AdjustedTransactionAmountRemaining = AdjustedInvoicePaymentAmount
, AmountToAdjust = 0 
, OriginalTransactionCode = PaymentTypes_PaymentType 
, OriginalTransactionID = InvoicePayments_PaymentID 
, OriginalTransactionApplyDate = InvoicePayments_ApplyDate
, OriginalTransactionInvoiceNum = InvoiceLineItem_InvoiceNum
, OriginalTransactionProfileID = InvoicePayments_ProfileID
, CreditCardType = PaymentTypes_CreditCardType
, PaymentTypeID = PaymentHeader_PaymentTypeID
, CreditCardNum = InvoicePayments_CC_CreditCardNum
From Payment_View

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""

                        ' Same precedence as the line item case, but the profile filter uses the
                        ' payment's own InvoicePayments_ProfileID column.
                        If InvoiceNum > 0 Then
                            whereClause = " Where InvoiceLineItem_InvoiceNum = " & InvoiceNum.ToString
                        Else
                            whereClause = " Where InvoicePayments_ProfileID = " & ProfileID.ToString
                        End If


                        SQL = xml_Filter.Value & whereClause

                    Case TransactionType.UnappliedPayment
                        Dim xml_Filter As New XElement("xml")
                        ' AdjustedTransactionAmountRemaining here is the total Amount of all
                        ' unapplied payments for the row's profile, not the row's own amount;
                        ' ISNULL turns a null sum into 0.
                        xml_Filter.Add("
Select 
Descr = ltrim(rtrim(PaymentTypes.Descr))
, TransactionType = 'UnappliedPayment'
, OriginalTransactionAmount = Amount
, AdjustedTransactionAmountRemaining = ISNULL((Select Sum(Amount) From UnappliedPayments UnappliedPaymentsSub Where UnappliedPaymentsSub.ProfileID = UnappliedPayments.ProfileID), 0)
, AmountToAdjust = 0 
, OriginalTransactionCode = PaymentTypes.PaymentType 
, OriginalTransactionID = UnappliedPaymentID
, OriginalTransactionApplyDate = ApplyDate
, OriginalTransactionInvoiceNum = InvoiceNumber
, OriginalTransactionProfileID = ProfileID
From UnappliedPayments Inner Join PaymentTypes on UnappliedPayments.PaymentTypeID = PaymentTypes.PaymentTypeID

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""

                        ' A positive UnappliedPaymentId selects that one row whatever ProfileID
                        ' is, and InvoiceNum is never used in this branch.
                        If UnappliedPaymentId > 0 Then
                            whereClause = " Where UnappliedPaymentId = " & UnappliedPaymentId.ToString
                        Else
                            ' Without an id, rows are kept only when the profile's unapplied
                            ' amounts sum to zero: a profile holding +50 and -50 returns both
                            ' rows, while one holding only +50 returns none.
                            whereClause = " Where ProfileID = " & ProfileID.ToString & " And ISNULL((Select Sum(Amount) From UnappliedPayments UnappliedPaymentsSub Where UnappliedPaymentsSub.ProfileID = UnappliedPayments.ProfileID), 0) = 0"
                        End If


                        SQL = xml_Filter.Value & whereClause
                    ' Any other TransactionType value raises an exception before a reader is
                    ' opened; it reaches the Catch block and objData is still disposed.
                    Case Else
                        Throw New Exception("The only supported transaction types for the GetAdjustmentSourceTransactions method are InvoiceLineItem, InvoicePayment or UnappliedPayment")
                End Select
                ' No parameters are passed; the integer filter values are already written into the
                ' SQL text.
                objData.OpenDataReader(SQL, CommandType.Text, Nothing)

                Do While objData.DataReader.Read()
                    Dim tempAdjSourceTrans As New WC_AdjustmentSourceTransaction()
                    ' Fills the object from the current row; any column the query lacks leaves the
                    ' matching property unchanged.
                    MapDataReaderToObject(objData.DataReader, tempAdjSourceTrans)
                    ' Called after mapping, so the values it takes as the object's originals are
                    ' the ones just read from the row.
                    tempAdjSourceTrans.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    new_TransList.Add(tempAdjSourceTrans)
                Loop

                ' Reached only when every row was read without error; on failure control goes
                ' through Catch and Finally instead.
                objData.CloseDataReader()
            End If

        Catch ex As Exception

            Throw ex
        Finally
            ' Runs on both success and failure, so the data object is released whichever path was
            ' taken.
            objData.Dispose()
        End Try

        ' An empty list means either the key guard failed or the query matched no rows.
        Return new_TransList
    End Function

    ''' <summary>
    ''' Runs the same three queries as GetAdjustmentSourceTransactions but with TOP 1, so the list
    ''' holds at most one item; it takes no UnappliedPaymentId.
    ''' </summary>
    Public Function PreviewGetAdjustmentSourceTransactions(ByVal InvoiceNum As Integer, ByVal ProfileID As Integer, ByVal TransactionType As TransactionType) As List(Of WC_AdjustmentSourceTransaction)

        Dim new_TransList As New List(Of WC_AdjustmentSourceTransaction)

        'Set data object
        Dim objData As New WC_Data("")
        Try

            ' Same guard as the full method: with no positive InvoiceNum or ProfileID it returns
            ' an empty list without querying.
            If InvoiceNum > 0 Or ProfileID > 0 Then
                Dim SQL As String = ""

                Select Case TransactionType
                    Case TransactionType.InvoiceLineItem
                        Dim xml_Filter As New XElement("xml")
                        xml_Filter.Add("
Select TOP 1
Descr = InvoiceLineItem_Descr
, TransactionType = 'InvoiceLineItem'
, OriginalTransactionAmount = InvoiceLineItem_Amount
, AdjustedTransactionAmountRemaining = AdjustedAmountDue
, AmountToAdjust = 0 
, OriginalTransactionCode = RevenueItems_ItemName
, OriginalTransactionID =  InvoiceLineItem_LineItemID
, OriginalTransactionApplyDate = InvoiceLineItem_ApplyDate
, OriginalTransactionInvoiceNum = InvoiceLineItem_InvoiceNum
, OriginalTransactionProfileID = Invoice_ProfileID
From Invoice_View

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""

                        ' InvoiceNum again wins over ProfileID when both are positive.
                        If InvoiceNum > 0 Then
                            whereClause = " Where InvoiceLineItem_InvoiceNum = " & InvoiceNum.ToString
                        Else
                            whereClause = " Where Invoice_ProfileID = " & ProfileID.ToString
                        End If

                        SQL = xml_Filter.Value & whereClause

                    Case TransactionType.InvoicePayment
                        Dim xml_Filter As New XElement("xml")
                        xml_Filter.Add("

Select TOP 1
Descr = ltrim(rtrim(PaymentTypes_Descr))
, TransactionType = 'InvoicePayment'
, OriginalTransactionAmount = InvoicePayments_Amount
, AdjustedTransactionAmountRemaining = AdjustedInvoicePaymentAmount
, AmountToAdjust = 0 
, OriginalTransactionCode = PaymentTypes_PaymentType 
, OriginalTransactionID = InvoicePayments_PaymentID 
, OriginalTransactionApplyDate = InvoicePayments_ApplyDate
, OriginalTransactionInvoiceNum = InvoiceLineItem_InvoiceNum
, OriginalTransactionProfileID = InvoicePayments_ProfileID
, CreditCardType = PaymentTypes_CreditCardType
, PaymentTypeID = PaymentHeader_PaymentTypeID
, CreditCardNum = InvoicePayments_CC_CreditCardNum
From Payment_View

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""

                        ' Mirrors the full method's payment filter, including the switch to
                        ' InvoicePayments_ProfileID when no invoice number is given.
                        If InvoiceNum > 0 Then
                            whereClause = " Where InvoiceLineItem_InvoiceNum = " & InvoiceNum.ToString
                        Else
                            whereClause = " Where InvoicePayments_ProfileID = " & ProfileID.ToString
                        End If


                        SQL = xml_Filter.Value & whereClause

                    Case TransactionType.UnappliedPayment
                        Dim xml_Filter As New XElement("xml")
                        xml_Filter.Add("
Select TOP 1
Descr = ltrim(rtrim(PaymentTypes.Descr))
, TransactionType = 'UnappliedPayment'
, OriginalTransactionAmount = Amount
, AdjustedTransactionAmountRemaining = ISNULL((Select Sum(Amount) From UnappliedPayments UnappliedPaymentsSub Where UnappliedPaymentsSub.ProfileID = UnappliedPayments.ProfileID), 0)
, AmountToAdjust = 0 
, OriginalTransactionCode = PaymentTypes.PaymentType 
, OriginalTransactionID = UnappliedPaymentID
, OriginalTransactionApplyDate = ApplyDate
, OriginalTransactionInvoiceNum = InvoiceNumber
, OriginalTransactionProfileID = ProfileID
From UnappliedPayments Inner Join PaymentTypes on UnappliedPayments.PaymentTypeID = PaymentTypes.PaymentTypeID

                                                       ")
                        'Add Final Where Clause
                        Dim whereClause As String = ""


                        ' Always filters by ProfileID and the zero-total condition, even when only
                        ' InvoiceNum was positive, since this method has no unapplied payment id
                        ' to use.
                        whereClause = " Where ProfileID = " & ProfileID.ToString & " And ISNULL((Select Sum(Amount) From UnappliedPayments UnappliedPaymentsSub Where UnappliedPaymentsSub.ProfileID = UnappliedPayments.ProfileID), 0) = 0"


                        SQL = xml_Filter.Value & whereClause
                    Case Else
                        Throw New Exception("The only supported transaction types for the GetAdjustmentSourceTransactions method are InvoiceLineItem, InvoicePayment or UnappliedPayment")
                End Select
                ' The reader and mapping steps match the full method, so a row found here maps to
                ' the same property values as one from the full query.
                objData.OpenDataReader(SQL, CommandType.Text, Nothing)

                Do While objData.DataReader.Read()
                    Dim tempAdjSourceTrans As New WC_AdjustmentSourceTransaction()
                    MapDataReaderToObject(objData.DataReader, tempAdjSourceTrans)
                    tempAdjSourceTrans.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    new_TransList.Add(tempAdjSourceTrans)
                Loop

                objData.CloseDataReader()
            End If

        Catch ex As Exception

            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return new_TransList
    End Function

    ''' <summary>
    ''' Sets each property only when the reader has a column of that name, so one mapper serves all
    ''' three query shapes and the caller's object keeps its own values for absent columns.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, ByVal obj As WC_AdjustmentSourceTransaction)

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = CType(WC_Data.GetDataReaderItemValue("Descr", DataReader), String)
        If WC_Data.DataReaderHasColumn("TransactionType", DataReader) = True Then obj.TransactionType = CType(WC_Data.GetDataReaderItemValue("TransactionType", DataReader), String)
        ' Money columns are converted to Double; OriginalTransactionAmount,
        ' AdjustedTransactionAmountRemaining and AmountToAdjust all follow this rule.
        If WC_Data.DataReaderHasColumn("OriginalTransactionAmount", DataReader) = True Then obj.OriginalTransactionAmount = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionAmount", DataReader), Double)
        If WC_Data.DataReaderHasColumn("AdjustedTransactionAmountRemaining", DataReader) = True Then obj.AdjustedTransactionAmountRemaining = CType(WC_Data.GetDataReaderItemValue("AdjustedTransactionAmountRemaining", DataReader), Double)
        If WC_Data.DataReaderHasColumn("AmountToAdjust", DataReader) = True Then obj.AmountToAdjust = CType(WC_Data.GetDataReaderItemValue("AmountToAdjust", DataReader), Double)
        If WC_Data.DataReaderHasColumn("OriginalTransactionCode", DataReader) = True Then obj.OriginalTransactionCode = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionCode", DataReader), String)
        ' Ids, invoice numbers and profile ids are converted to Int32, and the apply date to
        ' DateTime.
        If WC_Data.DataReaderHasColumn("OriginalTransactionID", DataReader) = True Then obj.OriginalTransactionID = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionID", DataReader), Int32)
        If WC_Data.DataReaderHasColumn("OriginalTransactionApplyDate", DataReader) = True Then obj.OriginalTransactionApplyDate = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionApplyDate", DataReader), DateTime)
        If WC_Data.DataReaderHasColumn("OriginalTransactionInvoiceNum", DataReader) = True Then obj.OriginalTransactionInvoiceNum = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionInvoiceNum", DataReader), Int32)
        If WC_Data.DataReaderHasColumn("OriginalTransactionProfileID", DataReader) = True Then obj.OriginalTransactionProfileID = CType(WC_Data.GetDataReaderItemValue("OriginalTransactionProfileID", DataReader), Int32)
        ' These three credit card related columns appear only in the InvoicePayment queries, so
        ' for other types the properties are never assigned here.
        If WC_Data.DataReaderHasColumn("CreditCardType", DataReader) = True Then obj.CreditCardType = CType(WC_Data.GetDataReaderItemValue("CreditCardType", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = CType(WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader), Int32)
        If WC_Data.DataReaderHasColumn("CreditCardNum", DataReader) = True Then obj.CreditCardNum = CType(WC_Data.GetDataReaderItemValue("CreditCardNum", DataReader), String)

    End Sub

#End Region

End Class
