' Tests WC_Beanstream's card and recurring-billing calls against the server held in
' PaymentGatewaySettings, whose Requests list keeps each posted form so a test can read the fields
' that were sent. Each test builds a filled-in US billing object with NewBeanstream. It then calls
' the gateway in the order the gateway needs: a charge first, then a refund or void that reads
' TransactionID, or a subscription that is later cancelled through SubscriptionID.
Imports VelvoLin
Imports Xunit

Namespace PaymentTests

    Public Class WC_BeanstreamTests

        ''' <summary>
        ''' Every field the charge form needs is set here, so a test changes only the card number
        ''' and the amount.
        ''' </summary>
        Private Shared Function NewBeanstream(ByVal CardNum As String, ByVal Amount As Double) As WC_Beanstream
            Dim bean As New WC_Beanstream("user", "key")
            bean.MerchantID_US = "300200578"
            bean.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.USD
            bean.FirstName = "Pat"
            bean.LastName = "Doe"
            bean.Address1 = "1 Main St"
            bean.City = "Springfield"
            bean.State = "IL"
            bean.Zip = "62701"
            bean.CreditCardNumber = CardNum
            bean.CreditCardExpirationMonth = 12
            ' A year two ahead of today keeps the card unexpired whenever the suite runs.
            bean.CreditCardExpirationYear = CStr(Date.Today.Year + 2)
            bean.CreditCardCVD = "123"
            bean.Amount = Amount
            Return bean
        End Function

        <Fact>
        Public Sub AuthorizePayment_ThenRefundTransaction_ChargesAndRefundsAtTheGateway()
            Dim server = PaymentGatewaySettings.Server
            Dim bean As WC_Beanstream = NewBeanstream(PaymentGatewaySettings.ApprovedCard, 25.5)

            ' ProcessingResult is passed as the failure message, so a failed call shows the
            ' gateway's own text.
            Assert.True(bean.AuthorizePayment(), bean.ProcessingResult)
            Dim chargeId As String = bean.TransactionID
            Assert.False(String.IsNullOrEmpty(chargeId))
            ' The state was given, so the country sent is worked out from it.
            Assert.Equal("US", server.Requests.Last(Function(r) r.Value("trnType") = "P" AndAlso r.Value("trnAmount") = "25.5").Value("ordCountry"))

            ' The refund is for the whole 25.5 that was charged.
            bean.Amount = 25.5
            Assert.True(bean.RefundTransaction(), bean.ProcessingResult)
            ' A successful refund puts its own transaction ID in TransactionID, replacing the
            ' charge's ID.
            Assert.NotEqual(chargeId, bean.TransactionID)
            ' Nothing is left of the charge to refund.
            bean.TransactionID = chargeId
            Assert.False(bean.RefundTransaction())
        End Sub

        <Fact>
        Public Sub AuthorizePayment_DeclinedCard_ReturnsFalseWithTheGatewayMessage()
            ' The text is discarded; reading Server only makes sure the shared server property is
            ' evaluated before the gateway is called.
            PaymentGatewaySettings.Server.ToString()
            Dim bean As WC_Beanstream = NewBeanstream(PaymentGatewaySettings.DeclinedCard, 10)

            Assert.False(bean.AuthorizePayment())
            Assert.Equal("Invalid card number", bean.ProcessingResult)
        End Sub

        <Fact>
        Public Sub VoidPurchase_VoidsAnApprovedChargeOnce()
            PaymentGatewaySettings.Server.ToString()
            Dim bean As WC_Beanstream = NewBeanstream(PaymentGatewaySettings.ApprovedCard, 12)
            Assert.True(bean.AuthorizePayment(), bean.ProcessingResult)
            Dim chargeId As String = bean.TransactionID

            Assert.True(bean.VoidPurchase(), bean.ProcessingResult)
            ' TransactionID is set back to the charge so that the second void targets the same
            ' charge, which is already voided.
            bean.TransactionID = chargeId
            Assert.False(bean.VoidPurchase())
        End Sub

        <Fact>
        Public Sub CreateARBSubscription_ThenCancelARBSubscription_UsesTheRecurringAccount()
            PaymentGatewaySettings.Server.ToString()
            Dim bean As WC_Beanstream = NewBeanstream(PaymentGatewaySettings.ApprovedCard, 30)
            ' The start date is one day after today.
            bean.StartDate = Date.Today.AddDays(1)

            Assert.True(bean.CreateARBSubscription(), bean.ProcessingResult)
            Assert.False(String.IsNullOrEmpty(bean.SubscriptionID))

            Assert.True(bean.CancelARBSubscription(), bean.ProcessingResult)
            ' The account is gone now, so a second cancel is refused.
            Assert.False(bean.CancelARBSubscription())
            Assert.Equal("Invalid account id", bean.ProcessingResult)
        End Sub

    End Class

End Namespace
