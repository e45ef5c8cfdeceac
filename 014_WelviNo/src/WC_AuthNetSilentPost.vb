''' <summary>
''' Holds the fields of a posted payment transaction result as plain properties: response reason
''' code and text, AVS, authorization, CVV2 and CAVV codes, transaction id, method, card type,
''' billing and shipping names and addresses, invoice number, Decimal amount, tax, duty and freight,
''' a hash string, TestRequest text and subscription details. Fields are declared with Dim, which at
''' class level makes them Private, and start at 0 or empty text. The class raises no change
''' notifications and carries no attributes, and nothing here parses, validates or checks the hash.
''' </summary>
Public Class WC_AuthNetSilentPost


    Public Sub New()

    End Sub

#Region "Properties - DataBase Fields"
    Dim mint_ResponseReasonCode As Integer = 0
    Public Property ResponseReasonCode() As Integer
        Get
            Return mint_ResponseReasonCode
        End Get
        Set(ByVal value As Integer)
            mint_ResponseReasonCode = value
        End Set
    End Property

    Dim mstr_ResponseReasonText As String = ""
    Public Property ResponseReasonText() As String
        Get
            Return mstr_ResponseReasonText
        End Get
        Set(ByVal value As String)
            mstr_ResponseReasonText = value
        End Set
    End Property

    Dim mstr_AVSCode As String = ""
    Public Property AVSCode() As String
        Get
            Return mstr_AVSCode
        End Get
        Set(ByVal value As String)
            mstr_AVSCode = value
        End Set
    End Property

    Dim mstr_AuthCode As String = ""
    Public Property AuthCode() As String
        Get
            Return mstr_AuthCode
        End Get
        Set(ByVal value As String)
            mstr_AuthCode = value
        End Set
    End Property

    Dim mstr_TransID As String = ""
    Public Property TransID() As String
        Get
            Return mstr_TransID
        End Get
        Set(ByVal value As String)
            mstr_TransID = value
        End Set
    End Property

    Dim mstr_Method As String = ""
    Public Property Method() As String
        Get
            Return mstr_Method
        End Get
        Set(ByVal value As String)
            mstr_Method = value
        End Set
    End Property

    Dim mstr_CardType As String = ""
    Public Property CardType() As String
        Get
            Return mstr_CardType
        End Get
        Set(ByVal value As String)
            mstr_CardType = value
        End Set
    End Property

    Dim mstr_AccountNumber As String = ""
    Public Property AccountNumber() As String
        Get
            Return mstr_AccountNumber
        End Get
        Set(ByVal value As String)
            mstr_AccountNumber = value
        End Set
    End Property

    Dim mstr_FirstName As String = ""
    Public Property FirstName() As String
        Get
            Return mstr_FirstName
        End Get
        Set(ByVal value As String)
            mstr_FirstName = value
        End Set
    End Property

    Dim mstr_LastName As String = ""
    Public Property LastName() As String
        Get
            Return mstr_LastName
        End Get
        Set(ByVal value As String)
            mstr_LastName = value
        End Set
    End Property

    Dim mstr_Company As String = ""
    Public Property Company() As String
        Get
            Return mstr_Company
        End Get
        Set(ByVal value As String)
            mstr_Company = value
        End Set
    End Property

    Dim mstr_Address As String = ""
    Public Property Address() As String
        Get
            Return mstr_Address
        End Get
        Set(ByVal value As String)
            mstr_Address = value
        End Set
    End Property

    Dim mstr_City As String = ""
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = value
        End Set
    End Property

    Dim mstr_State As String = ""
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = value
        End Set
    End Property

    Dim mstr_Zip As String = ""
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = value
        End Set
    End Property

    Dim mstr_Country As String = ""
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal value As String)
            mstr_Country = value
        End Set
    End Property

    Dim mstr_Phone As String = ""
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = value
        End Set
    End Property

    Dim mstr_Fax As String = ""
    Public Property Fax() As String
        Get
            Return mstr_Fax
        End Get
        Set(ByVal value As String)
            mstr_Fax = value
        End Set
    End Property

    Dim mstr_Email As String = ""
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = value
        End Set
    End Property

    Dim mint_InvoiceNum As Integer = 0
    Public Property InvoiceNum() As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceNum = value
        End Set
    End Property

    Dim mstr_Description As String = ""
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
        End Set
    End Property

    Dim mstr_Type As String = ""
    Public Property Type() As String
        Get
            Return mstr_Type
        End Get
        Set(ByVal value As String)
            mstr_Type = value
        End Set
    End Property

    Dim mstr_CustID As String = ""
    Public Property CustID() As String
        Get
            Return mstr_CustID
        End Get
        Set(ByVal value As String)
            mstr_CustID = value
        End Set
    End Property

    Dim mstr_ShipToFirstName As String = ""
    Public Property ShipToFirstName() As String
        Get
            Return mstr_ShipToFirstName
        End Get
        Set(ByVal value As String)
            mstr_ShipToFirstName = value
        End Set
    End Property

    Dim mstr_ShipToLastName As String = ""
    Public Property ShipToLastName() As String
        Get
            Return mstr_ShipToLastName
        End Get
        Set(ByVal value As String)
            mstr_ShipToLastName = value
        End Set
    End Property

    Dim mstr_ShipToCompany As String = ""
    Public Property ShipToCompany() As String
        Get
            Return mstr_ShipToCompany
        End Get
        Set(ByVal value As String)
            mstr_ShipToCompany = value
        End Set
    End Property

    Dim mstr_ShipToAddress As String = ""
    Public Property ShipToAddress() As String
        Get
            Return mstr_ShipToAddress
        End Get
        Set(ByVal value As String)
            mstr_ShipToAddress = value
        End Set
    End Property

    Dim mstr_ShipToCity As String = ""
    Public Property ShipToCity() As String
        Get
            Return mstr_ShipToCity
        End Get
        Set(ByVal value As String)
            mstr_ShipToCity = value
        End Set
    End Property

    Dim mstr_ShipToState As String = ""
    Public Property ShipToState() As String
        Get
            Return mstr_ShipToState
        End Get
        Set(ByVal value As String)
            mstr_ShipToState = value
        End Set
    End Property

    Dim mstr_ShipToZip As String = ""
    Public Property ShipToZip() As String
        Get
            Return mstr_ShipToZip
        End Get
        Set(ByVal value As String)
            mstr_ShipToZip = value
        End Set
    End Property

    Dim mstr_ShipToCountry As String = ""
    Public Property ShipToCountry() As String
        Get
            Return mstr_ShipToCountry
        End Get
        Set(ByVal value As String)
            mstr_ShipToCountry = value
        End Set
    End Property

    Dim mdec_Amount As Decimal = 0
    Public Property Amount() As Decimal
        Get
            Return mdec_Amount
        End Get
        Set(ByVal value As Decimal)
            mdec_Amount = value
        End Set
    End Property

    Dim mdec_Tax As Decimal = 0
    Public Property Tax() As Decimal
        Get
            Return mdec_Tax
        End Get
        Set(ByVal value As Decimal)
            mdec_Tax = value
        End Set
    End Property

    Dim mdec_Duty As Decimal = 0
    Public Property Duty() As Decimal
        Get
            Return mdec_Duty
        End Get
        Set(ByVal value As Decimal)
            mdec_Duty = value
        End Set
    End Property

    Dim mdec_Freight As Decimal = 0
    Public Property Freight() As Decimal
        Get
            Return mdec_Freight
        End Get
        Set(ByVal value As Decimal)
            mdec_Freight = value
        End Set
    End Property

    Dim mstr_TaxExempt As String = ""
    Public Property TaxExempt() As String
        Get
            Return mstr_TaxExempt
        End Get
        Set(ByVal value As String)
            mstr_TaxExempt = value
        End Set
    End Property

    Dim mstr_PONum As String = ""
    Public Property PONum() As String
        Get
            Return mstr_PONum
        End Get
        Set(ByVal value As String)
            mstr_PONum = value
        End Set
    End Property

    Dim mstr_MD5Hash As String = ""
    Public Property MD5Hash() As String
        Get
            Return mstr_MD5Hash
        End Get
        Set(ByVal value As String)
            mstr_MD5Hash = value
        End Set
    End Property

    Dim mstr_CVV2RespCode As String = ""
    Public Property CVV2RespCode() As String
        Get
            Return mstr_CVV2RespCode
        End Get
        Set(ByVal value As String)
            mstr_CVV2RespCode = value
        End Set
    End Property

    Dim mstr_CAVVResponse As String = ""
    Public Property CAVVResponse() As String
        Get
            Return mstr_CAVVResponse
        End Get
        Set(ByVal value As String)
            mstr_CAVVResponse = value
        End Set
    End Property

    Dim mstr_TestRequest As String = ""
    Public Property TestRequest() As String
        Get
            Return mstr_TestRequest
        End Get
        Set(ByVal value As String)
            mstr_TestRequest = value
        End Set
    End Property

    Dim mstr_SubscriptionID As String = ""
    Public Property SubscriptionID() As String
        Get
            Return mstr_SubscriptionID
        End Get
        Set(ByVal value As String)
            mstr_SubscriptionID = value
        End Set
    End Property

    Dim mint_SubscriptionPayNum As Integer = 0
    Public Property SubscriptionPayNum() As Integer
        Get
            Return mint_SubscriptionPayNum
        End Get
        Set(ByVal value As Integer)
            mint_SubscriptionPayNum = value
        End Set
    End Property

#End Region


End Class
