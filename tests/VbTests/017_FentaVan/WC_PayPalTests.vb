' Drives WC_PayPal against the gateway held by PaymentGatewaySettings.Server through three paths:
' a sale followed by two refunds, a declined card, and an authorization followed by two voids.
' Each test builds a card transaction with NewCardTransaction, sets the association's country and
' the merchant account on a new WC_PayPal, and then reads the outcome from the Boolean each call
' returns, together with ProcessingResult and TransactionID.
Imports FentaVan
Imports Xunit

Namespace PaymentTests

    Public Class WC_PayPalTests

        <Fact>
        Public Sub DoDirectPayment_ThenIssueRefund_ChargesAndRefundsAtTheGateway()
            ' Kept so the request that was actually sent can be looked up in its Requests after
            ' the charge.
            Dim server = PaymentGatewaySettings.Server
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 75)
            Dim payPal As New WC_PayPal()
            payPal.AssociationCountry = "Canada"
            payPal.ClientPayPalUsername = "merchant@example.com"

            Assert.True(payPal.DoDirectPayment(trans, WC_PayPal.PaymentActionCodeTypeEnum.Sale, Nothing, Nothing), payPal.ProcessingResult)
            ' The charge's ID is saved because both refunds below must name the charge, while
            ' TransactionID is replaced by the refund's own ID.
            Dim chargeId As String = payPal.TransactionID
            Assert.Equal("Success" & vbNewLine & "Payment Processed.", payPal.ProcessingResult)
            ' The currency follows the association's country; the card holder's country stays US.
            Dim sent = server.Requests.Last(Function(r) r.Value("METHOD") = "DoDirectPayment" AndAlso r.Value("ACCT") = PaymentGatewaySettings.ApprovedCard AndAlso r.Value("AMT") = "75.00").Value
            ' sent is the last request for this card at this amount, because Requests also holds
            ' the requests of the other tests; the amount is sent formatted as 75.00.
            Assert.Equal("CAD", sent("CURRENCYCODE"))
            Assert.Equal("US", sent("COUNTRYCODE"))

            ' A partial refund of 20 against the saved charge ID succeeds and gets a transaction
            ' ID of its own.
            Assert.True(payPal.IssueRefund(chargeId, WC_PayPal.RefundTypeEnum.PartialRefund, "", "", 20), payPal.ProcessingResult)
            Assert.NotEqual(chargeId, payPal.TransactionID)
            ' Only 55 is left of the charge.
            Assert.False(payPal.IssueRefund(chargeId, WC_PayPal.RefundTypeEnum.PartialRefund, "", "", 60))
            ' 60 is more than 75 - 20 = 55, so the gateway refuses, and its reason is carried into
            ' ProcessingResult.
            Assert.Contains("Refund exceeds the amount of the charge", payPal.ProcessingResult)
        End Sub

        <Fact>
        Public Sub DoDirectPayment_DeclinedCard_ReturnsFalseWithTheFailure()
            ' The value is discarded; the line only reads the Server property, as the first test
            ' does before it sends anything.
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.DeclinedCard, 75)
            Dim payPal As New WC_PayPal()
            payPal.AssociationCountry = ""
            payPal.ClientPayPalUsername = "merchant@example.com"

            ' A declined card gives False, not an exception, and ProcessingResult starts with
            ' Failure and the gateway's warning code, followed by its message.
            Assert.False(payPal.DoDirectPayment(trans, WC_PayPal.PaymentActionCodeTypeEnum.Sale, Nothing, Nothing))
            Assert.StartsWith("Failure" & vbNewLine & "Warning Code:  15005", payPal.ProcessingResult)
            Assert.Contains("Invalid card number", payPal.ProcessingResult)
        End Sub

        <Fact>
        Public Sub DoVoid_VoidsAnApprovedChargeAndReportsSuccess()
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 9)
            Dim payPal As New WC_PayPal()
            payPal.AssociationCountry = ""
            payPal.ClientPayPalUsername = "merchant@example.com"
            ' An authorization rather than a sale; its TransactionID is what the void below names.
            Assert.True(payPal.DoDirectPayment(trans, WC_PayPal.PaymentActionCodeTypeEnum.Authorization, Nothing, Nothing), payPal.ProcessingResult)

            Assert.True(payPal.DoVoid(payPal.TransactionID), payPal.ProcessingResult)
            Assert.Equal("Success.  Void Processed.", payPal.ProcessingResult)
            ' A second void of the same ID is refused, and DoVoid reports that refusal as False.
            Assert.False(payPal.DoVoid(payPal.TransactionID))
        End Sub

    End Class

End Namespace
