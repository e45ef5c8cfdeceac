''' <summary>
''' Shared enumerations that SQL text names in code.
''' </summary>
Public Class WC_Global

    Public Class Enums

        ''' <summary>
        ''' GatewayType.GatewayTypeNumber values (WC_GatewayTypeManager.GatewayType).
        ''' </summary>
        Public Enum Gateway_Type As Integer
            Authorize_dot_net = WC_GatewayTypeManager.GatewayType.AuthorizeNet
            Beanstream = WC_GatewayTypeManager.GatewayType.Beanstream
        End Enum

    End Class

    ''' <summary>
    ''' True when the value is set: neither Nothing nor a database NULL.
    ''' </summary>
    Public Shared Function IsNotNull(ByVal Value As Object) As Boolean
        Return Value IsNot Nothing AndAlso Not Convert.IsDBNull(Value)
    End Function

End Class
