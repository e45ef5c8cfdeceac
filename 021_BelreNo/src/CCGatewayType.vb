''' <summary>
''' Card gateway kinds by the number CCGateways.GatewayTypeID stores
''' (WC_GatewayTypeManager.GatewayType).
''' </summary>
Public Enum CCGatewayType As Integer
    AuthorizeNet = WC_GatewayTypeManager.GatewayType.AuthorizeNet
End Enum
