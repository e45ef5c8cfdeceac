''' <summary>
''' Holds one ARB record as nine settable properties, each backed by a private field and each marked
''' with the WC_DataStructure(True) attribute. Every setter stores the value and then calls the
''' inherited OnPropertyChanged with a PropertyChangedEventArgs carrying that property's own name,
''' so listeners on the base class learn which member changed. The class does no validation or
''' conversion. Strings start empty, numbers start at zero and Inactive starts as False until a
''' caller assigns them.
''' </summary>
Public Class WC_ARB
    Inherits WC_DataStructureBase
    ''' <summary>
    ''' Zero is the starting value, so a fresh instance reports ARBID 0 until one is assigned.
    ''' </summary>
    Private mint_ARBID As Integer = 0
    ''' <summary>
    ''' Empty string rather than Nothing by default, so callers can read Length on it without a null
    ''' check unless Nothing is assigned later.
    ''' </summary>
    Private mstr_SubscriptionKey As String = ""
    Private mstr_Last4Digits As String = ""
    Private mstr_CCType As String = ""
    Private mint_PaymentTypeID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mbol_Inactive As Boolean = False
    Private mint_CC_ContactInfoID As Integer = 0
    ''' <summary>
    ''' Stored as Double with no rounding anywhere in this class, so a value like 0.1 keeps Double's
    ''' binary approximation.
    ''' </summary>
    Private mdbl_AmountPerCycle As Double = 0


    <WC_DataStructure(True)>
    Public Property ARBID() As Integer
        Get
            Return mint_ARBID
        End Get
        Set(ByVal value As Integer)
            mint_ARBID = value
            ' Raised after the field is written and without comparing to the old value, so
            ' assigning the same value again still notifies; the name literal is not tied to the
            ' property, so renaming the property needs the literal renamed too.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ARBID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property SubscriptionKey() As String
        Get
            Return mstr_SubscriptionKey
        End Get
        Set(ByVal value As String)
            mstr_SubscriptionKey = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SubscriptionKey"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Last4Digits() As String
        Get
            Return mstr_Last4Digits
        End Get
        Set(ByVal value As String)
            mstr_Last4Digits = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Last4Digits"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CCType() As String
        Get
            Return mstr_CCType
        End Get
        Set(ByVal value As String)
            mstr_CCType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CCType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Inactive"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CC_ContactInfoID() As Integer
        Get
            Return mint_CC_ContactInfoID
        End Get
        Set(ByVal value As Integer)
            mint_CC_ContactInfoID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_ContactInfoID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AmountPerCycle() As Double
        Get
            Return mdbl_AmountPerCycle
        End Get
        Set(ByVal value As Double)
            mdbl_AmountPerCycle = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AmountPerCycle"))
        End Set
    End Property

End Class
