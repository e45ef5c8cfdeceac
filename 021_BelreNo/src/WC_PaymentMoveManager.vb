' Moves the payments on one invoice onto another invoice that has none.
' LoadAndValidateSelectedInvoices loads both invoices, runs the two validators, and checks that
' the source's paid amount equals the destination's total cost. Each failed check appends an HTML
' line to a shared message string and may set the failing invoice to Nothing. MovePayments then
' recreates the source's payment on the destination through RevenueManager and, if that succeeds,
' deletes the source's payments. It reads the source's first payment, so it expects validation to
' have passed.
Imports WelviNo

Public Class WC_PaymentMoveManager

    Private mint_SourceInvoiceNum As Integer
    Private mobj_SourceInvoice As WC_Invoice
    Private mint_DestinationInvoiceNum As Integer
    Private mobj_DestinationInvoice As WC_Invoice
    ''' <summary>
    ''' Collects validation messages, each ending in &lt;br /&gt;. It is cleared only in the
    ''' constructor, so messages from earlier calls on the same instance stay in it.
    ''' </summary>
    Private mstr_Return As String
    Private mobj_InvoiceManager As WC_InvoiceManager
    Private mobj_RevenueManager As WC_RevenueManager

    ''' <summary>
    ''' Both invoices start as empty objects rather than Nothing; the validators replace them with
    ''' Nothing when a check fails.
    ''' </summary>
    Public Sub New()
        mint_SourceInvoiceNum = 0
        mobj_SourceInvoice = New WC_Invoice()
        mint_DestinationInvoiceNum = 0
        mobj_DestinationInvoice = New WC_Invoice()
        mstr_Return = ""
    End Sub

    Public Property SourceInvoiceNum As Integer
        Get
            Return mint_SourceInvoiceNum
        End Get
        Set(value As Integer)
            mint_SourceInvoiceNum = value
        End Set
    End Property

    Public ReadOnly Property SourceInvoice As WC_Invoice
        Get
            Return mobj_SourceInvoice
        End Get
    End Property

    Public Property DestinationInvoiceNum As Integer
        Get
            Return mint_DestinationInvoiceNum
        End Get
        Set(value As Integer)
            mint_DestinationInvoiceNum = value
        End Set
    End Property

    Public ReadOnly Property DestinationInvoice As WC_Invoice
        Get
            Return mobj_DestinationInvoice
        End Get
    End Property

    Public ReadOnly Property InvoiceManager As WC_InvoiceManager
        Get
            ' Created once on first use, with all invoice sub-objects included in data mapping,
            ' and shared by both invoice lookups.
            If mobj_InvoiceManager Is Nothing Then
                mobj_InvoiceManager = New WC_InvoiceManager(CObj(""))
                mobj_InvoiceManager.IncludeAllInvoiceSubobjectsInDataMapping = True
            End If
            Return mobj_InvoiceManager
        End Get
    End Property

    Public ReadOnly Property RevenueManager As WC_RevenueManager
        Get
            If mobj_RevenueManager Is Nothing Then
                mobj_RevenueManager = New WC_RevenueManager()
            End If
            Return mobj_RevenueManager
        End Get
    End Property

    Public Function LoadAndValidateSelectedInvoices(SourceInvoiceNum As Integer, DestinationInvoiceNum As Integer) As String
        mobj_SourceInvoice = InvoiceManager.GetInvoiceByInvoiceNum(SourceInvoiceNum, "")
        mobj_DestinationInvoice = InvoiceManager.GetInvoiceByInvoiceNum(DestinationInvoiceNum, "")

        ValidateSourceInvoice()
        ValidateDestinationInvoice()

        Dim dblTotalCost As Double
        Dim dblAdjustments As Double

        ' Either validator may have cleared its invoice; in that case the total check is skipped
        ' and only the earlier messages are returned.
        If SourceInvoice IsNot Nothing And DestinationInvoice IsNot Nothing Then
            dblTotalCost = 0
            ' Total cost is each line's Amount plus the sum of its adjustments. For lines of 100
            ' and 50 with a -10 adjustment on the first, the total is 140, and the source's
            ' AmountPaid must equal it exactly as a Double.
            For Each objLineItem As TeltaTia.WC_InvoiceLineItem In DestinationInvoice.InvoiceLineItems
                dblAdjustments = 0
                For Each objAdjustment As TeltaTia.WC_Adjustment In objLineItem.Adjustments
                    dblAdjustments += objAdjustment.AdjustmentAmount
                Next
                dblTotalCost += objLineItem.Amount + dblAdjustments
            Next

            If SourceInvoice.AmountPaid <> dblTotalCost Then
                mstr_Return &= "Payment Total does not match Total Cost on Destination Invoice.<br />"
            End If
        End If

        ' An empty string means every check passed.
        Return mstr_Return
    End Function

    Public Sub ValidateSourceInvoice()
        Dim blnPostedFound As Boolean = False
        Dim blnPaymentsFound As Boolean
        Dim intPaymentTypeID As Integer
        Dim strCheckNum As String
        Dim strCreditCardNum As String
        Dim intPaymentHeaderID As Integer

        ' A single posted payment on any line ends validation at once: the invoice is cleared and
        ' the consistency checks below are not run.
        For Each objLineItem As TeltaTia.WC_InvoiceLineItem In SourceInvoice.InvoiceLineItems
            For Each objPayment As TeltaTia.WC_InvoicePayment In objLineItem.InvoicePayments
                If objPayment.Posted Then
                    blnPostedFound = True
                End If
            Next
        Next

        If blnPostedFound Then
            mstr_Return &= "Posted payment found on Source Invoice.  Unable to move payments.<br />"
            mobj_SourceInvoice = Nothing
            Exit Sub
        End If

        blnPaymentsFound = False
        intPaymentTypeID = 0
        strCheckNum = ""
        strCreditCardNum = ""
        intPaymentHeaderID = 0

        For Each objLineItem As TeltaTia.WC_InvoiceLineItem In SourceInvoice.InvoiceLineItems
            If objLineItem.InvoicePayments.Count <> 0 Then
                blnPaymentsFound = True
                For Each objPayment As TeltaTia.WC_InvoicePayment In objLineItem.InvoicePayments
                    ' The first payment found becomes the reference, and every later payment must
                    ' match its type, check number, card number and payment header.
                    If intPaymentTypeID <> 0 Then
                        ' The message is appended once for each payment that differs, so the same
                        ' text can appear several times.
                        If intPaymentTypeID <> objPayment.PaymentTypeID Or strCheckNum <> objPayment.CheckNum Or strCreditCardNum <> objPayment.CC_CreditCardNum Or intPaymentHeaderID <> objPayment.PaymentHeaderID Then
                            mstr_Return &= "Payment Mismatch on Source Invoice - all Payments on Source Invoice must be the same type of Payment, share a common Credit Card Transaction / Check Number, and have a common Payment Header.<br />"
                        End If
                    Else
                        ' The reference is read from index 0 of the current line's payments, which
                        ' is the payment being visited when it is the first one seen.
                        intPaymentTypeID = objLineItem.InvoicePayments(0).PaymentTypeID
                        strCheckNum = objLineItem.InvoicePayments(0).CheckNum
                        strCreditCardNum = objLineItem.InvoicePayments(0).CC_CreditCardNum
                        intPaymentHeaderID = objLineItem.InvoicePayments(0).PaymentHeaderID
                    End If
                Next
            End If
        Next

        ' A source invoice with no payments on any line item is also cleared.
        If Not blnPaymentsFound Then
            mstr_Return &= "Source Invoice does not have any payments applied to it<br />"
            mobj_SourceInvoice = Nothing
        End If
    End Sub

    Public Sub ValidateDestinationInvoice()
        Dim blnPaymentsFound As Boolean = False

        ' The destination must carry no payments on any line item; otherwise it is cleared, and
        ' the total check is skipped.
        For Each objLineItem As TeltaTia.WC_InvoiceLineItem In DestinationInvoice.InvoiceLineItems
            If objLineItem.InvoicePayments.Count <> 0 Then
                blnPaymentsFound = True
            End If
        Next

        If blnPaymentsFound Then
            mstr_Return &= "Destination Invoice already has payments applied to it<br />"
            mobj_DestinationInvoice = Nothing
        End If
    End Sub

    Public Function MovePayments() As String
        Dim strCCID As String = ""
        Dim strCheckNum As String = ""
        Dim intPaymentTypeID As Integer
        Dim blnSuccess As Boolean = False
        ' After validation, all source payments share one header, type, check number and card
        ' number, so the first payment of the first line item is read for all of them. That line
        ' must therefore hold at least one payment.
        Dim intPaymentHeaderID As Integer = SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).PaymentHeaderID
        Dim objPaymentHeaderManager As New WC_PaymentHeaderManager(Nothing, Nothing)
        ' The header ID is wrapped in a one-item list for GetPaymentHeaderList, and the first
        ' header returned is used.
        Dim objPaymentHeader As WC_PaymentHeader = objPaymentHeaderManager.GetPaymentHeaderList(WC_ListHelper.ConvertIntegerToListOfInteger(intPaymentHeaderID))(0)

        intPaymentTypeID = SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).PaymentTypeID

        Dim objCCTransaction As WC_CreditCardTransaction
        Dim dteApplyDate As DateTime

        ' Credit card payments are rebuilt from the stored card transaction; every other pay type
        ' is rebuilt from the check number and apply date.
        If WC_PaymentTypesManager.GetPayTypeEnumByPaymentTypeID(SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).PaymentTypeID) = WC_Payment.PayTypeEnum.CreditCard Then
            strCCID = SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).CC_CreditCardNum
            Dim objCCTransactionManager As New WC_CreditCardTransactionManager()
            objCCTransaction = New WC_CreditCardTransaction()
            ' The card number field holds a transaction ID with a ccid_ prefix: CCID_125 is
            ' lowercased to ccid_125, stripped to 125 and parsed with CInt.
            objCCTransaction = objCCTransactionManager.GetCC_Transaction(CInt(strCCID.ToLower().Replace("ccid_", "")))
            blnSuccess = RevenueManager.CreatePayments(DestinationInvoice, objCCTransaction, intPaymentTypeID, objPaymentHeader)
        Else
            strCheckNum = SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).CheckNum
            dteApplyDate = SourceInvoice.InvoiceLineItems(0).InvoicePayments(0).ApplyDate
            blnSuccess = RevenueManager.CreatePayments(DestinationInvoice, intPaymentTypeID, strCheckNum, dteApplyDate, objPaymentHeader)
        End If

        Dim objInvoicePaymentManager As WC_InvoicePaymentManager

        ' Source payments are deleted only after the destination payments were created. Each one
        ' is converted with WC_DataModelBridge before deletion, and no shared transaction is
        ' passed.
        If blnSuccess Then
            objInvoicePaymentManager = New WC_InvoicePaymentManager(Nothing, Nothing)
            For Each objLineItem As TeltaTia.WC_InvoiceLineItem In SourceInvoice.InvoiceLineItems
                For Each objPayment As TeltaTia.WC_InvoicePayment In objLineItem.InvoicePayments
                    objInvoicePaymentManager.Delete(WC_DataModelBridge.ConvertTo(Of WC_InvoicePayment)(objPayment), Nothing, Nothing)
                Next
            Next
        End If

        Return "Payments successfully moved to Destination Invoice"
    End Function

End Class
