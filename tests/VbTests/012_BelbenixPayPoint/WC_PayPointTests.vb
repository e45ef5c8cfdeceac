' Runs WC_PayPoint's payment and refund calls against the shared payment server. It checks the
' numbers the gateway returns, the partial refund limit and the way a decline is reported.
Imports Belbenix_PayPoint
Imports Xunit

Namespace PaymentTests

    Public Class WC_PayPointTests

        <Fact>
        Public Sub MakePayment_ThenCancelPayment_ChargesAndRefundsAtTheGateway()
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.ApprovedCard, 40)
            Dim payPoint As New WC_PayPoint()
            payPoint.ApplicationID = "app"
            payPoint.SecurityKey = "key"

            Assert.True(payPoint.MakePayment(trans, "tests", New List(Of WelviNo.WC_RevenueItem)), payPoint.ProcessingResult)
            Assert.False(String.IsNullOrEmpty(payPoint.ConfirmationNumber))
            Assert.False(String.IsNullOrEmpty(payPoint.AuthorizationCode))

            ' CancelPayment finds the charge through the transaction's TransactionID, so the
            ' confirmation number is copied into it first.
            trans.TransactionID = payPoint.ConfirmationNumber
            ' A partial refund of 15 against the 40 that was charged.
            Assert.True(payPoint.CancelPayment(trans, 15), payPoint.ProcessingResult)
            ' Only 25 of the 40 is left to refund.
            Assert.False(payPoint.CancelPayment(trans, 30))
            Assert.StartsWith("Failure.", payPoint.ProcessingResult)
        End Sub

        <Fact>
        Public Sub MakePayment_DeclinedCard_ReturnsFalseAndReportsTheDecline()
            PaymentGatewaySettings.Server.ToString()
            Dim trans = PaymentGatewaySettings.NewCardTransaction(PaymentGatewaySettings.DeclinedCard, 40)
            Dim payPoint As New WC_PayPoint()

            Assert.False(payPoint.MakePayment(trans, "tests", New List(Of WelviNo.WC_RevenueItem)))
            ' On a decline, ProcessingResult carries both a PayPoint decline label and the
            ' gateway's own message.
            Assert.Contains("PayPoint Response: Declined", payPoint.ProcessingResult)
            Assert.Contains("Invalid card number", payPoint.ProcessingResult)
        End Sub

    End Class

End Namespace
