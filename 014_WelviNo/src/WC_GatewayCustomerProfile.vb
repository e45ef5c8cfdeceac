''' <summary>
''' A customer profile record for a payment gateway. It holds the gateway-side customer ID as text,
''' an integer ProfileId, an email, a GatewayType code and the customer's list of payment profiles.
''' Its properties are plain backing-field accessors with no change notification.
''' WC_GatewayPaymentProfile derives from it, so each payment profile also carries these customer
''' fields.
''' </summary>
Public Class WC_GatewayCustomerProfile

    Public Sub New()
        ' CcCustomerProfileId is seeded with the text "0" and Email with an empty string.
        ' GatewayType stays 0 and PaymentProfiles stays Nothing, so a caller must assign a list
        ' before adding profiles to it.
        CcCustomerProfileId = "0"

        ProfileId = 0
        Email = ""

    End Sub

    Private _CcCustomerProfileId As String
    Public Property CcCustomerProfileId As String
        Get
            Return _CcCustomerProfileId
        End Get
        Set(ByVal value As String)
            _CcCustomerProfileId = value
        End Set
    End Property

    Private _ProfileId As Integer
    Public Property ProfileId As Integer
        Get
            Return _ProfileId
        End Get
        Set(ByVal value As Integer)
            _ProfileId = value
        End Set
    End Property

    Private _Email As String
    Public Property Email As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

    Private _GatewayType As Integer
    Public Property GatewayType As Integer
        Get
            Return _GatewayType
        End Get
        Set(ByVal value As Integer)
            _GatewayType = value
        End Set
    End Property

    Private _PaymentProfiles As List(Of WC_GatewayPaymentProfile)
    Public Property PaymentProfiles As List(Of WC_GatewayPaymentProfile)
        Get
            Return _PaymentProfiles
        End Get
        Set(ByVal value As List(Of WC_GatewayPaymentProfile))
            _PaymentProfiles = value
        End Set
    End Property

End Class
