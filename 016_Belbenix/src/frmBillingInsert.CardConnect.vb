Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmBillingInsert

    ''' <summary>
    ''' Whether the payment type chosen for the recurring billing charges through a CardConnect gateway,
    ''' whose card number is taken by the tokenizer rather than typed into the form.
    ''' </summary>
    Private Function IsCardConnectArb() As Boolean
        If ddPaymentType.SelectedIndex < 0 OrElse ddPaymentType.SelectedValue Is Nothing OrElse Not IsNumeric(ddPaymentType.SelectedValue) Then Return False
        Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Dim cmd As New SqlCommand("SELECT ISNULL(CCGateways.GatewayTypeID, 0) FROM PaymentTypes INNER JOIN CCGateways ON PaymentTypes.CCGatewayID = CCGateways.CCGatewayID WHERE PaymentTypes.PaymentTypeID = @PaymentTypeID", cn)
            cmd.Parameters.AddWithValue("@PaymentTypeID", CInt(ddPaymentType.SelectedValue))
            cn.Open()
            Dim result As Object = cmd.ExecuteScalar
            Return result IsNot Nothing AndAlso Not IsDBNull(result) AndAlso CInt(result) = WC_GatewayTypeManager.GatewayType.CardConnect
        End Using
    End Function

End Class
