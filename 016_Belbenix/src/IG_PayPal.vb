Imports WelviNo

''' <summary>
''' PayPal card processing for IG_CreditCardProcessing: charges, refunds and voids go through
''' FentaVan.WC_PayPal (the PayPal API), with the card, payer and purchase given in the form that
''' IG_CreditCardProcessing holds them. The results are read back from ProcessingResult, TransactionID
''' and AuthorizationCode.
''' </summary>
Public Class IG_PayPal

    Private mobj_PayPal As New FentaVan.WC_PayPal

    Public Property ClientPayPalUsername As String
        Get
            Return mobj_PayPal.ClientPayPalUsername
        End Get
        Set(ByVal value As String)
            mobj_PayPal.ClientPayPalUsername = value
        End Set
    End Property

    Public Property IPAddress As String
        Get
            Return mobj_PayPal.IPAddress
        End Get
        Set(ByVal value As String)
            mobj_PayPal.IPAddress = value
        End Set
    End Property

    Private mstr_TransactionID As String = ""
    ''' <summary>The transaction charged (after DoDirectPayment) or the one to void.</summary>
    Public Property TransactionID As String
        Get
            Return mstr_TransactionID
        End Get
        Set(ByVal value As String)
            mstr_TransactionID = value
        End Set
    End Property

    Public ReadOnly Property ProcessingResult As String
        Get
            Return mobj_PayPal.ProcessingResult
        End Get
    End Property

    Public ReadOnly Property AuthorizationCode As String
        Get
            Return mobj_PayPal.AuthorizationCode
        End Get
    End Property

    ''' <summary>Charges (or authorizes) a card for the amount, with one line for the event and one for the revenue item when given.</summary>
    Public Function DoDirectPayment(ByVal Amount As Double, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String,
                                    ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal TypeOfCard As String, ByVal CardNumber As String,
                                    ByVal SecurityCode As String, ByVal MonthExpires As Integer, ByVal YearExpires As Integer, ByVal PaymentAction As Object,
                                    ByVal RevenueDesc As String, ByVal RevenueItem As String, ByVal EventID As Integer, ByVal EventName As String, ByVal Country As String) As Boolean
        Dim objTransaction As New WC_CreditCardTransaction
        objTransaction.Amount = Amount
        objTransaction.CardType = TypeOfCard
        objTransaction.CardNum = CardNumber
        objTransaction.CVV2 = SecurityCode
        objTransaction.ValidThruMonth = MonthExpires
        objTransaction.ValidThruYear = YearExpires
        objTransaction.CreditCardContactInfo.FirstName = FirstName
        objTransaction.CreditCardContactInfo.LastName = LastName
        objTransaction.CreditCardContactInfo.Address1 = Address1
        objTransaction.CreditCardContactInfo.Address2 = Address2
        objTransaction.CreditCardContactInfo.City = City
        objTransaction.CreditCardContactInfo.State = State
        objTransaction.CreditCardContactInfo.Zip = Zip
        objTransaction.CreditCardContactInfo.Country = Country

        Dim lstRevenueItems As New List(Of WC_RevenueItem)
        If Not String.IsNullOrEmpty(RevenueItem) Then
            Dim objRevenueItem As New WC_RevenueItem
            objRevenueItem.ItemName = RevenueItem
            objRevenueItem.Descr = RevenueDesc
            objRevenueItem.UnitPrice = Amount
            lstRevenueItems.Add(objRevenueItem)
        End If
        Dim objEvent As WC_Event = Nothing
        If EventID <> 0 Then
            objEvent = New WC_Event
            objEvent.EventId = EventID
            objEvent.EventName = EventName
        End If

        Dim action As FentaVan.WC_PayPal.PaymentActionCodeTypeEnum = CType([Enum].Parse(GetType(FentaVan.WC_PayPal.PaymentActionCodeTypeEnum), PaymentAction.ToString, True), FentaVan.WC_PayPal.PaymentActionCodeTypeEnum)
        Dim blnResult As Boolean = mobj_PayPal.DoDirectPayment(objTransaction, action, lstRevenueItems, objEvent)
        mstr_TransactionID = mobj_PayPal.TransactionID
        Return blnResult
    End Function

    ''' <summary>Refunds a transaction in full, or the amount given when the refund is partial (RefundType Full, Partial or Other).</summary>
    Public Function IssueRefund(ByVal TransactionID As String, ByVal RefundType As Object, ByVal BuyerCountry As String, ByVal RefundAmount As Double) As Boolean
        Dim refund As FentaVan.WC_PayPal.RefundTypeEnum
        Select Case RefundType.ToString.ToLower
            Case "full"
                refund = FentaVan.WC_PayPal.RefundTypeEnum.FullRefund
            Case "partial"
                refund = FentaVan.WC_PayPal.RefundTypeEnum.PartialRefund
            Case Else
                refund = FentaVan.WC_PayPal.RefundTypeEnum.OtherRefund
        End Select
        mstr_TransactionID = TransactionID
        Return mobj_PayPal.IssueRefund(TransactionID, refund, "", BuyerCountry, RefundAmount)
    End Function

    ''' <summary>Voids the authorization TransactionID.</summary>
    Public Function DoVoid() As Boolean
        Return mobj_PayPal.DoVoid(mstr_TransactionID)
    End Function

End Class
