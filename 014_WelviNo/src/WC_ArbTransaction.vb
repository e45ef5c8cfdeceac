''' <summary>
''' Holds the fields of one transaction record tied to a profile and subscription key: identifiers,
''' amount, date, authorization and response results, card and account details, billing contact
''' fields, the full posted text and the gateway. Each property reads and writes its own private
''' field with no validation, conversion or change notification, so values come back exactly as
''' callers set them. No field has an initializer, so strings start as Nothing, numbers at 0 and the
''' date at the Date type's minimum value until assigned. Callers must check strings for Nothing
''' before calling string methods on them.
''' </summary>
Public Class WC_ArbTransaction
    'private
    Private mstr_ProfileId As Integer
    ''' <summary>
    ''' Starts as Nothing, and nothing here ties it to ProfileId, so the caller must set both.
    ''' </summary>
    Private mstr_SubscriptionKey As String
    ''' <summary>
    ''' Declared as String despite its prefix, so an identifier with leading zeros or letters is
    ''' kept as text; compare it as a string, not a number.
    ''' </summary>
    Private mint_TransactionId As String
    ''' <summary>
    ''' Kept alongside the separate fields below, but no member here parses it or checks it against
    ''' them, so the two can disagree if they are set apart.
    ''' </summary>
    Private mstr_SilentPostText As String
    ''' <summary>
    ''' Stays at the Date type's minimum value when never assigned, which lets callers tell an unset
    ''' date from a real one.
    ''' </summary>
    Private mobj_TransactionDate As Date
    ''' <summary>
    ''' A Double, so cent amounts are held in binary floating point; round to two places before
    ''' comparing totals.
    ''' </summary>
    Private mdbl_Amount As Double
    Private mstr_AuthCode As String
    Private mstr_AccountNumber As String
    Private mstr_CardType As String
    Private mstr_Description As String
    ''' <summary>
    ''' An Integer despite its string prefix; it is 0 when unset, so a real response code of 0
    ''' cannot be told apart from a missing one here.
    ''' </summary>
    Private mstr_ResponseCode As Integer
    Private mstr_ResponseReasonText As String
    Private mstr_Address As String
    Private mstr_City As String
    Private mstr_Country As String
    Private mstr_Email As String
    Private mstr_Phone As String
    Private mstr_Name As String
    Private mstr_State As String
    Private mstr_Zip As String
    Private mstr_Gateway As String

    'public
    Public Property ProfileId() As Integer
        Get
            Return mstr_ProfileId
        End Get
        Set(ByVal value As Integer)
            mstr_ProfileId = value
        End Set
    End Property
    Public Property SubscriptionKey() As String
        Get
            Return mstr_SubscriptionKey
        End Get
        Set(ByVal value As String)
            mstr_SubscriptionKey = value
        End Set
    End Property
    Public Property TransactionId() As String
        Get
            Return mint_TransactionId
        End Get
        Set(ByVal value As String)
            mint_TransactionId = value
        End Set
    End Property
    Public Property SilentPostText() As String
        Get
            Return mstr_SilentPostText
        End Get
        Set(ByVal value As String)
            mstr_SilentPostText = value
        End Set
    End Property
    Public Property TransactionDate() As Date
        Get
            Return mobj_TransactionDate
        End Get
        Set(ByVal value As Date)
            mobj_TransactionDate = value
        End Set
    End Property
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
        End Set
    End Property
    Public Property AuthCode() As String
        Get
            Return mstr_AuthCode
        End Get
        Set(ByVal value As String)
            mstr_AuthCode = value
        End Set
    End Property
    Public Property AccountNumber() As String
        Get
            Return mstr_AccountNumber
        End Get
        Set(ByVal value As String)
            mstr_AccountNumber = value
        End Set
    End Property
    Public Property CardType() As String
        Get
            Return mstr_CardType
        End Get
        Set(ByVal value As String)
            mstr_CardType = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
        End Set
    End Property
    Public Property ResponseCode() As Integer
        Get
            Return mstr_ResponseCode
        End Get
        Set(ByVal value As Integer)
            mstr_ResponseCode = value
        End Set
    End Property
    Public Property ResponseReasonText() As String
        Get
            Return mstr_ResponseReasonText
        End Get
        Set(ByVal value As String)
            mstr_ResponseReasonText = value
        End Set
    End Property
    Public Property Address() As String
        Get
            Return mstr_Address
        End Get
        Set(ByVal value As String)
            mstr_Address = value
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = value
        End Set
    End Property
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal value As String)
            mstr_Country = value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = value
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = value
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = value
        End Set
    End Property
    ''' <summary>
    ''' Plain text that is not checked against any list of gateways; whatever string is set is
    ''' returned unchanged.
    ''' </summary>
    Public Property Gateway() As String
        Get
            Return mstr_Gateway
        End Get
        Set(ByVal value As String)
            mstr_Gateway = value
        End Set
    End Property
End Class
