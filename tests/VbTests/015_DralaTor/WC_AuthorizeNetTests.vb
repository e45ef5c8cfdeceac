' Runs WC_AuthorizeNet against the test gateway through several flows: charge and refund, decline,
' charge and void, saved customer profile, and recurring subscription. Each call returns True or
' False and leaves its outcome on the object: TransactionID, the profile or subscription IDs, and
' ProcessingResult. The asserts pass ProcessingResult as their message, so a failure shows the
' gateway's reply. Later calls read the IDs that earlier calls left behind.
Imports DralaTor
Imports Xunit

Namespace PaymentTests

    Public Class WC_AuthorizeNetTests

        <Fact>
        Public Sub AuthorizePaymentSDK_ThenCreditTransaction_ChargesAndRefundsAtTheGateway()
            ' The server is kept so that its recorded requests can be searched for the charge that
            ' went out.
            Dim server = PaymentGatewaySettings.Server
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 60)
            Dim authNet As New WC_AuthorizeNet()

            ' The trailing Nothing, False, Nothing, 0 arguments can be left off, as the declined
            ' test does with the same method.
            Assert.True(authNet.AuthorizePaymentSDK("login", "key", trans, "tests", Nothing, False, Nothing, 0), authNet.ProcessingResult)
            Dim chargeId As String = authNet.TransactionID
            Assert.StartsWith("Success.  Authorization Code ", authNet.ProcessingResult)
            Assert.EndsWith(" TransactionID " & chargeId, authNet.ProcessingResult)
            ' The expiry goes out as MMYYYY.
            Assert.Equal("12" & (Date.Today.Year + 2).ToString(), server.Requests.Last(Function(r) r.Value("x_type") = "AUTH_CAPTURE" AndAlso r.Value("x_amount") = "60").Value("x_exp_date"))

            Assert.True(authNet.CreditTransaction("login", "key", chargeId, "1111", 60), authNet.ProcessingResult)
            ' A refund is a transaction of its own, so TransactionID now holds a new ID rather
            ' than the charge's.
            Assert.NotEqual(chargeId, authNet.TransactionID)
            ' The whole charge is refunded already.
            Assert.False(authNet.CreditTransaction("login", "key", chargeId, "1111", 1))
        End Sub

        <Fact>
        Public Sub AuthorizePaymentSDK_DeclinedCard_ReturnsFalseWithTheReasonAndCode()
            ' Only reading Server matters here; the ToString result is discarded. This matches the
            ' first test, which reads Server before any gateway call.
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.DeclinedCard, 60)
            Dim authNet As New WC_AuthorizeNet()

            Assert.False(authNet.AuthorizePaymentSDK("login", "key", trans, "tests", Nothing))
            ' On a decline, ProcessingResult is the gateway's reason followed by its code in
            ' brackets.
            Assert.Equal("This transaction has been declined. Invalid card number (2)", authNet.ProcessingResult)
        End Sub

        <Fact>
        Public Sub AuthorizePayment_ThenVoidTransaction_VoidsTheChargeOnce()
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 18)
            Dim authNet As New WC_AuthorizeNet()

            Assert.True(authNet.AuthorizePayment("login", "key", trans, "tests", Nothing), authNet.ProcessingResult)
            Dim chargeId As String = authNet.TransactionID

            Assert.True(authNet.VoidTransaction("login", "key", chargeId), authNet.ProcessingResult)
            Assert.False(authNet.VoidTransaction("login", "key", chargeId))
        End Sub

        ''' <summary>
        ''' Fills in the credentials, billing details and card details that the profile and
        ''' subscription calls read from the object rather than from arguments. The card expires in
        ''' month 12 two years ahead, as in the direct charge.
        ''' </summary>
        Private Shared Function NewProfileHolder(ByVal CardNumber As String) As WC_AuthorizeNet
            Dim authNet As New WC_AuthorizeNet()
            authNet.Username = "login"
            authNet.TransactionKey = "key"
            authNet.ProfileID = 77
            authNet.FirstName = "Pat"
            authNet.LastName = "Doe"
            authNet.Address = "1 Main St"
            authNet.City = "Springfield"
            authNet.State = "IL"
            authNet.Zip = "62701"
            authNet.Country = "US"
            authNet.CardNumber = CardNumber
            authNet.MonthExpires = 12
            authNet.YearExpires = Date.Today.Year + 2
            authNet.SecurityCode = "123"
            Return authNet
        End Function

        <Fact>
        Public Sub CreateCustomerProfile_ThenChargeAndRefundTheSavedCard()
            PaymentGatewaySettings.Server.ToString()
            Dim authNet As WC_AuthorizeNet = NewProfileHolder(PaymentGatewaySettings.ApprovedCard)

            Assert.True(authNet.CreateCustomerProfile(True, True), authNet.ProcessingResult)
            Assert.NotEqual(0L, authNet.CustomerProfileID)
            Assert.NotEqual(0L, authNet.CustomerPaymentProfileID)

            authNet.Amount = 42
            Assert.True(authNet.CreateCustomerProfileTransaction("tests"), authNet.ProcessingResult)
            Assert.False(String.IsNullOrEmpty(authNet.TransactionID))

            ' Takes no arguments, so it refunds using what the profile and charge calls left on
            ' the object.
            Assert.True(authNet.RefundCustomerProfileTransaction(), authNet.ProcessingResult)
        End Sub

        <Fact>
        Public Sub CreateCustomerProfile_DeclinedCard_ReportsTheGatewayError()
            PaymentGatewaySettings.Server.ToString()
            Dim authNet As WC_AuthorizeNet = NewProfileHolder(PaymentGatewaySettings.DeclinedCard)

            Assert.False(authNet.CreateCustomerProfile(True, True))
            ' The profile path reports a failure as a response code and message, unlike a direct
            ' charge. The double space after "Message:" is part of the expected text.
            Assert.Equal("Response Code: 1 | Message:  The transaction was unsuccessful. Invalid card number", authNet.ProcessingResult)
        End Sub

        <Fact>
        Public Sub CreateARBSubscription_ThenCancelARBSubscription()
            PaymentGatewaySettings.Server.ToString()
            Dim authNet As WC_AuthorizeNet = NewProfileHolder(PaymentGatewaySettings.ApprovedCard)
            authNet.Amount = 15
            authNet.StartDate = Date.Today.AddDays(1)
            authNet.BillingCycle = 1
            authNet.BillingCycleOccurrences = 12
            authNet.PaymentType = WC_AuthorizeNet.PaymentTypeEnum.CreditCard

            Assert.True(authNet.CreateARBSubscription(), authNet.ProcessingResult)
            Assert.NotEqual(0, authNet.SubscriptionID)
            ' The status is read for the subscription held on this object: active before
            ' cancelling and canceled after.
            Assert.Equal("active", authNet.GetARBSubscriptionStatus())

            Assert.True(authNet.CancelARBSubscription(), authNet.ProcessingResult)
            Assert.Equal("canceled", authNet.GetARBSubscriptionStatus())
        End Sub

    End Class

End Namespace
