Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Invoices and the payments against them: an invoice with its line items is written, a card
''' payment is charged through the card gateway (unless IsOfflineProcess says the money was
''' already taken), and the payment is recorded as a payment header with one invoice payment per
''' line item, applied to the lines in order.
''' </summary>
Public Class WC_RevenueManager
    Inherits WC_DataManagerBase

    Private Const AmountTolerance As Double = 0.005

#Region "Payment types"

    ''' <summary>
    ''' The payment type used for payments taken online: the first credit card payment type; 0
    ''' when there is none.
    ''' </summary>
    Public Function GetDefaultOnlinePaymentTypeID() As Integer
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT TOP 1 PaymentTypeID FROM PaymentTypes WHERE CreditCardType = 1 ORDER BY PaymentTypeID", Nothing)
        Return If(obj Is Nothing, 0, CInt(obj))
    End Function

    ''' <summary>
    ''' True when the payment type is booked to the same accounting package (AccountingPackageID)
    ''' as the revenue item of every one of the line items.
    ''' </summary>
    Public Shared Function AccountingPackagesMatch(ByVal PaymentTypeID As Integer, ByVal LineItemIDs As List(Of Integer)) As Boolean
        For Each intLineItemID As Integer In If(LineItemIDs, New List(Of Integer))
            If Not WC_InvoicePaymentManager.PaymentTypeUsesSameAccountingPackageAsAsociatedRevenueItem(PaymentTypeID, intLineItemID) Then Return False
        Next
        Return True
    End Function

#End Region

#Region "Invoices"

    ''' <summary>
    ''' The invoice's profile; 0 when there is no such invoice.
    ''' </summary>
    Public Shared Function GetProfielIDForInvoice(ByVal InvoiceNum As Integer) As Integer
        Return WC_InvoiceManager.GetInvoiceProfileID(InvoiceNum)
    End Function

    ''' <summary>
    ''' The invoice with its line items.
    ''' </summary>
    Public Function GetInvoiceAndLineItems(ByVal InvoiceNum As Integer) As WC_Invoice
        Dim objInvoiceManager As New WC_InvoiceManager(Me.ConnectionString)
        objInvoiceManager.IncludeInvoiceLineItemsInDataMapping = True
        Return objInvoiceManager.GetInvoiceByInvoiceNum(InvoiceNum, Me.ConnectionString)
    End Function

    ''' <summary>
    ''' The invoice payments made against the line items.
    ''' </summary>
    Public Function GetInvoicePaymentsForLineitems(ByVal LineItemIDs As List(Of Integer)) As List(Of WC_InvoicePayment)
        Dim objInvoicePaymentManager As New WC_InvoicePaymentManager
        Return objInvoicePaymentManager.GetInvoicePaymentsForLineItem(LineItemIDs)
    End Function

    ''' <summary>
    ''' Writes the invoice (its total being the sum of its line items) and then each line item,
    ''' inside the given transaction.
    ''' </summary>
    Public Sub InsertInvoiceWithLineItems(ByVal Invoice As WC_Invoice, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        If Invoice.InvoiceDate = Date.MinValue Then Invoice.InvoiceDate = Date.Today
        If Invoice.DateDue = Date.MinValue Then Invoice.DateDue = Invoice.InvoiceDate
        Invoice.TotalCost = Invoice.InvoiceLineItems.Sum(Function(l) l.Amount)
        Dim objInvoiceManager As New WC_InvoiceManager(TransactionConnection, TransactionObject)
        objInvoiceManager.IsOfflineProcess = Me.IsOfflineProcess
        objInvoiceManager.Insert(Invoice, TransactionConnection, TransactionObject)

        Dim objLineItemManager As New WC_InvoiceLineItemManager
        objLineItemManager.IsOfflineProcess = Me.IsOfflineProcess
        For Each objLine As TeltaTia.WC_InvoiceLineItem In Invoice.InvoiceLineItems
            objLine.InvoiceNum = Invoice.InvoiceNum
            If objLine.ApplyDate = Date.MinValue Then objLine.ApplyDate = Invoice.InvoiceDate
            Dim objRow As WelviNo.WC_InvoiceLineItem = WC_DataModelBridge.ConvertTo(Of WelviNo.WC_InvoiceLineItem)(objLine)
            objLineItemManager.Insert(objRow, TransactionConnection, TransactionObject)
            objLine.LineItemID = objRow.LineItemID
        Next
        objInvoiceManager.UpdateTotalCost(Invoice.InvoiceNum, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' The user's latest invoices (those last changed by the user), newest first, for the home
    ''' dashboard: Invoice_InvoiceNum, Invoice_ProfileID, Profile_ReportName, Invoice_InvoiceDate,
    ''' Invoice_TotalCost, Invoice_AmountPaid.
    ''' </summary>
    Public Function GetRecentInvoices(ByVal UserNum As Integer, ByVal NumberOfInvoices As Integer) As DataTable
        Dim strSQL As String = "SELECT TOP (@Count) " & InvoiceSearchFields & " FROM Invoice LEFT OUTER JOIN Profile ON Profile.ProfileID = Invoice.ProfileID " &
                               "WHERE Invoice.ChangedBy = (SELECT TOP 1 UserName FROM Users WHERE UserNum = @UserNum) ORDER BY Invoice.DateChanged DESC, Invoice.InvoiceNum DESC"
        Return WC_ManagerDataAccess.GetDataTable(Me, strSQL, {WC_ManagerDataAccess.P("@Count", NumberOfInvoices), WC_ManagerDataAccess.P("@UserNum", UserNum)})
    End Function

    ''' <summary>
    ''' Invoices for the quick search: by invoice number when the keyword is a number, else by the
    ''' profile's name (the keyword anywhere in it); at most 50, newest first.
    ''' </summary>
    Public Function GetInvoiceKeywordQuickSearch(ByVal Keyword As String) As DataTable
        Dim strKeyword As String = If(Keyword, "").Trim
        Dim intInvoiceNum As Integer
        If Integer.TryParse(strKeyword, intInvoiceNum) Then
            Return WC_ManagerDataAccess.GetDataTable(Me, "SELECT TOP 50 " & InvoiceSearchFields & " FROM Invoice LEFT OUTER JOIN Profile ON Profile.ProfileID = Invoice.ProfileID WHERE Invoice.InvoiceNum = @InvoiceNum", {WC_ManagerDataAccess.P("@InvoiceNum", intInvoiceNum)})
        End If
        Dim strLike As String = "%" & strKeyword.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]") & "%"
        Return WC_ManagerDataAccess.GetDataTable(Me, "SELECT TOP 50 " & InvoiceSearchFields & " FROM Invoice LEFT OUTER JOIN Profile ON Profile.ProfileID = Invoice.ProfileID WHERE Profile.ReportName LIKE @Keyword ORDER BY Invoice.InvoiceDate DESC, Invoice.InvoiceNum DESC", {WC_ManagerDataAccess.P("@Keyword", strLike)})
    End Function

    Private Const InvoiceSearchFields As String = "Invoice.InvoiceNum AS Invoice_InvoiceNum, Invoice.ProfileID AS Invoice_ProfileID, ISNULL(Profile.ReportName, '') AS Profile_ReportName, Invoice.InvoiceDate AS Invoice_InvoiceDate, Invoice.TotalCost AS Invoice_TotalCost, Invoice.AmountPaid AS Invoice_AmountPaid"

    ''' <summary>
    ''' Invoices each sign-up that has none yet (and is not marked not to be invoiced) under the
    ''' invoice batch; with CreatePayment, the sign-up's recorded payment (its payment type and
    ''' check number) is booked against the invoice as already received. Throws on failure.
    ''' </summary>
    Public Sub CreateEventSignUpInvoiceAndPayment(ByVal EventSignUpIDs As List(Of Integer), ByVal CreatePayment As Boolean, ByVal InvoiceBatch As String)
        Dim objSignUpManager As New WC_EventSignUpManager With {.ConnectionString = Me.ConnectionString}
        For Each intSignUpID As Integer In EventSignUpIDs
            Dim objCount As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT COUNT(*) FROM InvoiceLineItem WHERE EventSignUpID = @EventSignUpID", {WC_ManagerDataAccess.P("@EventSignUpID", intSignUpID)})
            If objCount IsNot Nothing AndAlso CInt(objCount) > 0 Then Continue For
            Dim lstSignUps As List(Of WC_EventSignUp) = objSignUpManager.GetEventSignUpsList(New List(Of Integer) From {intSignUpID}).Where(Function(s) Not s.DoNotInvoice).ToList
            If lstSignUps.Count = 0 Then Continue For
            Dim objSignUp As WC_EventSignUp = lstSignUps(0)
            Dim objResult As WC_BooleanWithMessage = RunInTransaction(Nothing, Nothing,
                Function(conn, tran)
                    Dim objInvoice As WC_Invoice = objSignUpManager.BuildInvoiceForSignUps(lstSignUps, False, conn, tran)
                    objInvoice.Batch_Creation = If(InvoiceBatch, "")
                    InsertInvoiceWithLineItems(objInvoice, conn, tran)
                    If CreatePayment AndAlso objSignUp.PaymentTypeID > 0 Then
                        Dim objPayment As New WC_Payment With {
                            .Amount = objInvoice.InvoiceLineItems.Sum(Function(l) l.Amount),
                            .PaymentTypeID = objSignUp.PaymentTypeID,
                            .ProfileID = objInvoice.ProfileID,
                            .CheckNumber = If(objSignUp.CheckNum, ""),
                            .PayType = WC_PaymentTypesManager.GetPayTypeEnumByPaymentTypeID(objSignUp.PaymentTypeID)}
                        Dim bolWasOffline As Boolean = Me.IsOfflineProcess
                        Me.IsOfflineProcess = True
                        Try
                            If objPayment.Amount > 0 Then AcceptPaymentForInvoice(objInvoice, objPayment, conn, tran)
                        Finally
                            Me.IsOfflineProcess = bolWasOffline
                        End Try
                    End If
                    Return New WC_BooleanWithMessage With {.Value = True}
                End Function)
            If Not objResult.Value Then Throw New Exception("Event sign-up " & intSignUpID.ToString & " could not be invoiced. " & objResult.Message)
        Next
    End Sub

#End Region

#Region "Payments"

    ''' <summary>
    ''' Charges a card payment through the gateway, unless IsOfflineProcess (the money was taken
    ''' already). A declined charge throws with the gateway's answer.
    ''' </summary>
    Private Sub ChargeCardIfNeeded(ByVal Payment As WC_Payment, ByVal InvoiceNum As Integer)
        If Payment.PayType <> WC_Payment.PayTypeEnum.CreditCard OrElse Me.IsOfflineProcess Then Exit Sub
        Dim objTransaction As WC_CreditCardTransaction = Payment.CreditCardTransaction
        If objTransaction Is Nothing Then Throw New Exception("The card payment has no card transaction.")
        objTransaction.Amount = Payment.Amount
        If objTransaction.ProfileID <= 0 Then objTransaction.ProfileID = Payment.ProfileID
        Dim objProcessor As New WC_PaymentProcessingManager With {.ConnectionString = Me.ConnectionString}
        Dim strResult As String = objProcessor.ProcessCreditCardPayment(objTransaction, Nothing, Nothing, InvoiceNum)
        If Not objTransaction.Succeeded Then Throw New Exception("The card payment was not approved. " & strResult)
    End Sub

    ''' <summary>
    ''' Records the payment against the line items: one payment header for the whole amount and one
    ''' invoice payment per line item, each line taking what it still owes (its amount less its
    ''' payments and adjustments), in order, until the amount is used up. An amount larger than the
    ''' lines owe is refused.
    ''' </summary>
    Private Function ApplyPaymentToLineItems(ByVal Invoice As WC_Invoice, ByVal LineItems As IEnumerable(Of TeltaTia.WC_InvoiceLineItem), ByVal Payment As WC_Payment, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As WC_PaymentHeader
        Dim dicOwed As New Dictionary(Of Integer, Double)
        For Each objLine As TeltaTia.WC_InvoiceLineItem In LineItems
            Dim dblPaid As Double = 0
            If objLine.LineItemID > 0 Then
                ' Adjustments are stored as negative amounts, so adding them lowers what is owed.
                Dim objPaid As Object = WC_ManagerDataAccess.ExecuteScalar(Me, "SELECT ISNULL((SELECT SUM(Amount) FROM InvoicePayments WHERE InvoiceLineItemID = @LineItemID), 0) - ISNULL((SELECT SUM(AdjustmentAmount) FROM Adjustments WHERE InvoiceLineItemID = @LineItemID), 0)", {WC_ManagerDataAccess.P("@LineItemID", objLine.LineItemID)}, TransactionConnection, TransactionObject)
                If objPaid IsNot Nothing Then dblPaid = Convert.ToDouble(objPaid)
            End If
            dicOwed(objLine.LineItemID) = Math.Max(objLine.Amount - dblPaid, 0)
        Next
        If Payment.Amount - dicOwed.Values.Sum() > AmountTolerance Then
            Throw New Exception("The payment of " & Payment.Amount.ToString("0.00") & " is more than the " & dicOwed.Values.Sum().ToString("0.00") & " owed on invoice " & Invoice.InvoiceNum.ToString & ".")
        End If

        Dim strCardReference As String = ""
        If Payment.PayType = WC_Payment.PayTypeEnum.CreditCard AndAlso Payment.CreditCardTransaction IsNot Nothing AndAlso Payment.CreditCardTransaction.ID > 0 Then
            strCardReference = "CCID_" & Payment.CreditCardTransaction.ID.ToString
        End If

        Dim objHeader As New WC_PaymentHeader
        With objHeader
            .ProfileID = If(Payment.ProfileID > 0, Payment.ProfileID, Invoice.ProfileID)
            .PaymentDate = If(Payment.PaymentDate = Date.MinValue, Date.Today, Payment.PaymentDate)
            .ApplyDate = .PaymentDate
            .PaymentTypeID = Payment.PaymentTypeID
            .Amount = Payment.Amount
            .CheckNum = If(Payment.CheckNumber, "")
            .Notes = If(Payment.Notes, "")
            .Refno = strCardReference
            .PaymentSource = If(Me.IsOfflineProcess, "Offline", "Online")
            .Batch_Creation = Invoice.Batch_Creation
        End With
        Dim objHeaderManager As New WC_PaymentHeaderManager(TransactionConnection, TransactionObject)
        objHeaderManager.IsOfflineProcess = Me.IsOfflineProcess
        objHeaderManager.Insert(objHeader, TransactionConnection, TransactionObject)

        Dim objInvoicePaymentManager As New WC_InvoicePaymentManager(TransactionConnection, TransactionObject)
        objInvoicePaymentManager.IsOfflineProcess = Me.IsOfflineProcess
        Dim dblRemaining As Double = Payment.Amount
        For Each objLine As TeltaTia.WC_InvoiceLineItem In LineItems
            If dblRemaining <= AmountTolerance Then Exit For
            Dim dblApply As Double = Math.Round(Math.Min(dicOwed(objLine.LineItemID), dblRemaining), 2)
            If dblApply <= 0 Then Continue For
            Dim objPayment As New WC_InvoicePayment
            With objPayment
                .PaymentHeaderID = objHeader.PaymentHeaderID
                .InvoiceNumber = Invoice.InvoiceNum
                .InvoiceLineItemID = objLine.LineItemID
                .ProfileID = objHeader.ProfileID
                .PaymentDate = objHeader.PaymentDate
                .ApplyDate = objHeader.ApplyDate
                .PaymentTypeID = objHeader.PaymentTypeID
                .Amount = dblApply
                .CheckNum = objHeader.CheckNum
                .Notes = objHeader.Notes
                .Refno = objHeader.Refno
                .CC_CreditCardNum = strCardReference
                .PaymentSource = objHeader.PaymentSource
                .Batch_Creation = objHeader.Batch_Creation
            End With
            objInvoicePaymentManager.Insert(objPayment, TransactionConnection, TransactionObject)
            objHeader.InvoicePayments.Add(objPayment)
            dblRemaining -= dblApply
        Next

        Dim objInvoiceManager As New WC_InvoiceManager(TransactionConnection, TransactionObject)
        objInvoiceManager.UpdateAmountPaid(Invoice.InvoiceNum, TransactionConnection, TransactionObject)
        Return objHeader
    End Function

    ''' <summary>
    ''' Charges the payment (when it is a card payment taken here) and records it against the
    ''' invoice's line items, inside the given transaction.
    ''' </summary>
    Public Function AcceptPaymentForInvoice(ByVal Invoice As WC_Invoice, ByVal Payment As WC_Payment, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As WC_PaymentHeader
        ChargeCardIfNeeded(Payment, Invoice.InvoiceNum)
        Return ApplyPaymentToLineItems(Invoice, Invoice.InvoiceLineItems, Payment, TransactionConnection, TransactionObject)
    End Function

    ''' <summary>
    ''' Writes the invoice with its line items and, when the payment has an amount, charges and
    ''' records it against the lines. With no connection given, all of it runs in one transaction
    ''' of its own that is rolled back on any failure; with one given, the caller commits or rolls
    ''' back. The result carries the invoice number in IDs and the invoice in ReturnObject.
    ''' </summary>
    Public Function CreateInvoiceAndPayment(ByVal Invoice As WC_Invoice, ByVal Payment As WC_Payment, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As WC_BooleanWithMessage
        Return RunInTransaction(TransactionConnection, TransactionObject,
            Function(conn, tran)
                InsertInvoiceWithLineItems(Invoice, conn, tran)
                If Payment IsNot Nothing AndAlso Payment.Amount > 0 Then AcceptPaymentForInvoice(Invoice, Payment, conn, tran)
                Return New WC_BooleanWithMessage With {.Value = True, .Message = "Invoice " & Invoice.InvoiceNum.ToString & " created.", .IDs = New List(Of Integer) From {Invoice.InvoiceNum}, .ReturnObject = Invoice}
            End Function)
    End Function

    ''' <summary>
    ''' Pays what an existing invoice still owes (up to the payment's amount). A card payment is
    ''' charged here unless a third-party processor took it (ThirdPartyProcessorID not empty) or
    ''' IsOfflineProcess is set.
    ''' </summary>
    Public Function PayExistingInvoice(ByVal InvoiceNum As Integer, ByVal Payment As WC_Payment, ByVal ThirdPartyProcessorID As String) As WC_BooleanWithMessage
        Dim objInvoice As WC_Invoice = GetInvoiceAndLineItems(InvoiceNum)
        If objInvoice Is Nothing OrElse objInvoice.InvoiceNum <> InvoiceNum Then
            Return New WC_BooleanWithMessage With {.Value = False, .Message = "Invoice " & InvoiceNum.ToString & " was not found."}
        End If
        Dim bolWasOffline As Boolean = Me.IsOfflineProcess
        If ThirdPartyProcessorID IsNot Nothing AndAlso ThirdPartyProcessorID.Trim <> "" Then Me.IsOfflineProcess = True
        Try
            Return RunInTransaction(Nothing, Nothing,
                Function(conn, tran)
                    ChargeCardIfNeeded(Payment, InvoiceNum)
                    Dim objHeader As WC_PaymentHeader = ApplyPaymentToLineItems(objInvoice, objInvoice.InvoiceLineItems, Payment, conn, tran)
                    Return New WC_BooleanWithMessage With {.Value = True, .Message = "Payment recorded.", .IDs = New List(Of Integer) From {objHeader.PaymentHeaderID}, .ReturnObject = objHeader}
                End Function)
        Finally
            Me.IsOfflineProcess = bolWasOffline
        End Try
    End Function

    ''' <summary>
    ''' Records a card charge that was already taken (CardTransaction, for its amount) as a new
    ''' payment against the invoice's line items. False when anything fails; nothing is then
    ''' written.
    ''' </summary>
    Public Function CreatePayments(ByVal Invoice As WC_Invoice, ByVal CardTransaction As WC_CreditCardTransaction, ByVal PaymentTypeID As Integer) As Boolean
        EnsureLineItems(Invoice)
        Dim objPayment As New WC_Payment With {.Amount = CardTransaction.Amount, .PaymentTypeID = PaymentTypeID, .PayType = WC_Payment.PayTypeEnum.CreditCard, .CreditCardTransaction = CardTransaction, .ProfileID = Invoice.ProfileID}
        Dim bolWasOffline As Boolean = Me.IsOfflineProcess
        Me.IsOfflineProcess = True
        Try
            Return RunInTransaction(Nothing, Nothing,
                Function(conn, tran)
                    ApplyPaymentToLineItems(Invoice, Invoice.InvoiceLineItems, objPayment, conn, tran)
                    Return New WC_BooleanWithMessage With {.Value = True}
                End Function).Value
        Finally
            Me.IsOfflineProcess = bolWasOffline
        End Try
    End Function

    ''' <summary>
    ''' Loads the invoice's line items when it was read without them.
    ''' </summary>
    Private Sub EnsureLineItems(ByVal Invoice As WC_Invoice)
        If Invoice.InvoiceLineItems IsNot Nothing AndAlso Invoice.InvoiceLineItems.Count > 0 Then Exit Sub
        Dim objLineItemManager As New WC_InvoiceLineItemManager
        Invoice.InvoiceLineItems = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_InvoiceLineItem)(objLineItemManager.GetInvoiceLineItemsForInvoice(Invoice.InvoiceNum, Me.ConnectionString))
    End Sub

    ''' <summary>
    ''' Puts a card payment (already charged, CardTransaction) of the payment header onto the
    ''' destination invoice: each line item gets an invoice payment of its amount. False when
    ''' anything fails; nothing is then written.
    ''' </summary>
    Public Function CreatePayments(ByVal DestinationInvoice As WC_Invoice, ByVal CardTransaction As WC_CreditCardTransaction, ByVal PaymentTypeID As Integer, ByVal PaymentHeader As WC_PaymentHeader) As Boolean
        Return CreatePaymentsForHeader(DestinationInvoice, PaymentTypeID, PaymentHeader, "", Date.MinValue, "CCID_" & CardTransaction.ID.ToString)
    End Function

    ''' <summary>
    ''' As the card form, for a check or cash payment of the header (its check number and apply
    ''' date are kept).
    ''' </summary>
    Public Function CreatePayments(ByVal DestinationInvoice As WC_Invoice, ByVal PaymentTypeID As Integer, ByVal CheckNum As String, ByVal ApplyDate As Date, ByVal PaymentHeader As WC_PaymentHeader) As Boolean
        Return CreatePaymentsForHeader(DestinationInvoice, PaymentTypeID, PaymentHeader, CheckNum, ApplyDate, "")
    End Function

    Private Function CreatePaymentsForHeader(ByVal Invoice As WC_Invoice, ByVal PaymentTypeID As Integer, ByVal PaymentHeader As WC_PaymentHeader, ByVal CheckNum As String, ByVal ApplyDate As Date, ByVal CardReference As String) As Boolean
        EnsureLineItems(Invoice)
        Dim objResult As WC_BooleanWithMessage = RunInTransaction(Nothing, Nothing,
            Function(conn, tran)
                Dim objInvoicePaymentManager As New WC_InvoicePaymentManager(conn, tran)
                For Each objLine As TeltaTia.WC_InvoiceLineItem In Invoice.InvoiceLineItems
                    Dim objPayment As New WC_InvoicePayment
                    With objPayment
                        .PaymentHeaderID = PaymentHeader.PaymentHeaderID
                        .InvoiceNumber = Invoice.InvoiceNum
                        .InvoiceLineItemID = objLine.LineItemID
                        .ProfileID = Invoice.ProfileID
                        .PaymentDate = PaymentHeader.PaymentDate
                        .ApplyDate = If(ApplyDate = Date.MinValue, PaymentHeader.ApplyDate, ApplyDate)
                        .PaymentTypeID = PaymentTypeID
                        .Amount = objLine.Amount
                        .CheckNum = If(CheckNum, "")
                        .Notes = PaymentHeader.Notes
                        .Refno = PaymentHeader.Refno
                        .CC_CreditCardNum = CardReference
                        .PaymentSource = PaymentHeader.PaymentSource
                    End With
                    objInvoicePaymentManager.Insert(objPayment, conn, tran)
                Next
                Dim objInvoiceManager As New WC_InvoiceManager(conn, tran)
                objInvoiceManager.UpdateAmountPaid(Invoice.InvoiceNum, conn, tran)
                Return New WC_BooleanWithMessage With {.Value = True}
            End Function)
        Return objResult.Value
    End Function

    ''' <summary>
    ''' Runs Work in the given transaction, or in one of its own that is committed when Work
    ''' succeeds and rolled back when it throws. A failure comes back as Value False with the
    ''' error's message.
    ''' </summary>
    Private Function RunInTransaction(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction, ByVal Work As Func(Of SqlConnection, SqlTransaction, WC_BooleanWithMessage)) As WC_BooleanWithMessage
        If TransactionConnection IsNot Nothing Then
            Try
                Return Work(TransactionConnection, TransactionObject)
            Catch ex As Exception
                Return New WC_BooleanWithMessage With {.Value = False, .Message = ex.Message}
            End Try
        End If
        Using conn As New SqlConnection(If(Me.ConnectionString.Trim <> "", Me.ConnectionString, WC_ApplicationManager.ApplicationInstance.ConnectionString))
            conn.Open()
            Dim tran As SqlTransaction = conn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim objResult As WC_BooleanWithMessage = Work(conn, tran)
                tran.Commit()
                Return objResult
            Catch ex As Exception
                Try
                    tran.Rollback()
                Catch exRollback As Exception
                End Try
                Return New WC_BooleanWithMessage With {.Value = False, .Message = ex.Message}
            End Try
        End Using
    End Function

#End Region

End Class
