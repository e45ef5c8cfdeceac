''' <summary>
''' Holds four plain settable values (Message, Success, SubscriptionKey and GatewayTypeId), with no
''' base class and no change notifications.
''' </summary>
Public Class WC_ArbCommandResult

    ''' <summary>
    ''' No initializers, so Message and SubscriptionKey start as Nothing, Success as False and
    ''' GatewayTypeId as 0.
    ''' </summary>
    Private mstr_Message As String
    Private mbol_Success As Boolean
    Private mstr_SubscriptionKey As String
    Private mint_GatewayTypeId As Integer

    Public Property Message As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal value As String)
            mstr_Message = value
        End Set
    End Property
    Public Property Success As Boolean
        Get
            Return mbol_Success
        End Get
        Set(ByVal value As Boolean)
            mbol_Success = value
        End Set
    End Property
    Public Property SubscriptionKey As String
        Get
            Return mstr_SubscriptionKey
        End Get
        Set(ByVal value As String)
            mstr_SubscriptionKey = value
        End Set
    End Property
    Public Property GatewayTypeId As Integer
        Get
            Return mint_GatewayTypeId
        End Get
        Set(ByVal value As Integer)
            mint_GatewayTypeId = value
        End Set
    End Property
End Class
