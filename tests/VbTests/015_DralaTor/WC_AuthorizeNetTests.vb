Imports DralaTor
Imports Xunit

Namespace PaymentTests

    Public Class WC_AuthorizeNetTests

        <Fact>
        Public Sub AuthorizePaymentSDK_ThenCreditTransaction_ChargesAndRefundsAtTheGateway()
            Dim server = PaymentGatewaySettings.Server
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 60)
            Dim authNet As New WC_AuthorizeNet()

            Assert.True(authNet.AuthorizePaymentSDK("login", "key", trans, "tests", Nothing, False, Nothing, 0), authNet.ProcessingResult)
            Dim chargeId As String = authNet.TransactionID
            Assert.StartsWith("Success.  Authorization Code ", authNet.ProcessingResult)
            Assert.EndsWith(" TransactionID " & chargeId, authNet.ProcessingResult)
            ' The expiry goes out as MMYYYY.
            Assert.Equal("12" & (Date.Today.Year + 2).ToString(), server.Requests.Last(Function(r) r.Value("x_type") = "AUTH_CAPTURE" AndAlso r.Value("x_amount") = "60").Value("x_exp_date"))

            Assert.True(authNet.CreditTransaction("login", "key", chargeId, "1111", 60), authNet.ProcessingResult)
            Assert.NotEqual(chargeId, authNet.TransactionID)
            ' The whole charge is refunded already.
            Assert.False(authNet.CreditTransaction("login", "key", chargeId, "1111", 1))
        End Sub

        <Fact>
        Public Sub AuthorizePaymentSDK_DeclinedCard_ReturnsFalseWithTheReasonAndCode()
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.DeclinedCard, 60)
            Dim authNet As New WC_AuthorizeNet()

            Assert.False(authNet.AuthorizePaymentSDK("login", "key", trans, "tests", Nothing))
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

    End Class

End Namespace
