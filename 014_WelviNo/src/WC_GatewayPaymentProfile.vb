''' <summary>
''' A payment method record for a gateway customer. It extends WC_GatewayCustomerProfile, so it also
''' carries the customer ID, profile ID, email, gateway type and payment-profile list. It holds a
''' billing contact, bank-account details with an account type and a check authorization method, and
''' card details. All are plain properties with no change notification. The constructor blanks every
''' text field, so each one reads as an empty string rather than Nothing, while the two enum
''' properties keep their zero defaults.
''' </summary>
Public Class WC_GatewayPaymentProfile
    Inherits WC_GatewayCustomerProfile

#Region " Enumerators "

    ''' <summary>
    ''' The values are numbered 0 to 3 in declaration order. ECheckType is never set in the
    ''' constructor, so a new profile reads CCD.
    ''' </summary>
    Public Enum CheckAuthMethodEnum As Integer
        CCD
        PPD
        TEL
        WEB
    End Enum

    ''' <summary>
    ''' Checking is 0, so AccountType reads Checking until it is assigned.
    ''' </summary>
    Public Enum BankAccountTypeEnum As Integer
        Checking
        Savings
        BusinessChecking
    End Enum


#End Region

    ''' <summary>
    ''' The base constructor runs first, so CcCustomerProfileId is already "0" and Email is empty.
    ''' The inherited PaymentProfiles list stays Nothing.
    ''' </summary>
    Public Sub New()
        ' The integer 0 is assigned to a String property and converted to the text "0", which
        ' matches the base class's customer ID default.
        CcPaymentProfileId = 0

        ' These billing contact fields start blank.
        FirstName = ""
        LastName = ""
        Company = ""
        Address = ""
        City = ""
        State = ""
        Zip = ""
        Country = ""
        Phone = ""

        ' The bank-account text fields start blank; AccountType and ECheckType keep their enum
        ' defaults, Checking and CCD.
        AccountNumber = ""
        BankName = ""
        RoutingNumber = ""
        NameOnAccount = ""

        ' The card fields start blank. ExpirationDate and CardCode are free text, and this class
        ' applies no format or length rule to them.
        CardNumber = ""
        ExpirationDate = ""
        CardCode = ""
        CardType = ""
    End Sub

    ''' <summary>
    ''' Kept as text, like the base class's CcCustomerProfileId, so gateway identifiers need not be
    ''' numeric.
    ''' </summary>
    Private _CcPaymentProfileId As String
    Public Property CcPaymentProfileId As String
        Get
            Return _CcPaymentProfileId
        End Get
        Set(ByVal value As String)
            _CcPaymentProfileId = value
        End Set
    End Property

    Private _AccountType As BankAccountTypeEnum
    Public Property AccountType As BankAccountTypeEnum
        Get
            Return _AccountType
        End Get
        Set(ByVal value As BankAccountTypeEnum)
            _AccountType = value
        End Set
    End Property

    Private _FirstName As String
    Public Property FirstName As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property

    Private _LastName As String
    Public Property LastName As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property

    Private _Company As String
    Public Property Company As String
        Get
            Return _Company
        End Get
        Set(ByVal value As String)
            _Company = value
        End Set
    End Property

    Private _Address As String
    Public Property Address As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
        End Set
    End Property

    Private _City As String
    Public Property City As String
        Get
            Return _City
        End Get
        Set(ByVal value As String)
            _City = value
        End Set
    End Property

    Private _State As String
    Public Property State As String
        Get
            Return _State
        End Get
        Set(ByVal value As String)
            _State = value
        End Set
    End Property

    Private _Zip As String
    Public Property Zip As String
        Get
            Return _Zip
        End Get
        Set(ByVal value As String)
            _Zip = value
        End Set
    End Property

    Private _Country As String
    Public Property Country As String
        Get
            Return _Country
        End Get
        Set(ByVal value As String)
            _Country = value
        End Set
    End Property

    Private _Phone As String
    Public Property Phone As String
        Get
            Return _Phone
        End Get
        Set(ByVal value As String)
            _Phone = value
        End Set
    End Property

    Private _AccountNumber As String
    Public Property AccountNumber As String
        Get
            Return _AccountNumber
        End Get
        Set(ByVal value As String)
            _AccountNumber = value
        End Set
    End Property

    Private _BankName As String
    Public Property BankName As String
        Get
            Return _BankName
        End Get
        Set(ByVal value As String)
            _BankName = value
        End Set
    End Property

    Private _RoutingNumber As String
    Public Property RoutingNumber As String
        Get
            Return _RoutingNumber
        End Get
        Set(ByVal value As String)
            _RoutingNumber = value
        End Set
    End Property

    Private _NameOnAccount As String
    Public Property NameOnAccount As String
        Get
            Return _NameOnAccount
        End Get
        Set(ByVal value As String)
            _NameOnAccount = value
        End Set
    End Property

    Private _ECheckType As CheckAuthMethodEnum
    Public Property ECheckType As CheckAuthMethodEnum
        Get
            Return _ECheckType
        End Get
        Set(ByVal value As CheckAuthMethodEnum)
            _ECheckType = value
        End Set
    End Property

    Private _CardNumber As String
    Public Property CardNumber As String
        Get
            Return _CardNumber
        End Get
        Set(ByVal value As String)
            _CardNumber = value
        End Set
    End Property

    Private _ExpirationDate As String
    Public Property ExpirationDate As String
        Get
            Return _ExpirationDate
        End Get
        Set(ByVal value As String)
            _ExpirationDate = value
        End Set
    End Property

    Private _CardCode As String
    Public Property CardCode As String
        Get
            Return _CardCode
        End Get
        Set(ByVal value As String)
            _CardCode = value
        End Set
    End Property

    Private _CardType As String
    Public Property CardType As String
        Get
            Return _CardType
        End Get
        Set(ByVal value As String)
            _CardType = value
        End Set
    End Property

End Class
