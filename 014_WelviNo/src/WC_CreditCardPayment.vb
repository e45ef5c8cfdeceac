' Records one credit card payment: its identifiers, date and amount, card and billing details,
' free-text notes, fields for creation and change, and the outcome text with a processed flag.
' Each property stores its own field and raises OnPropertyChanged with the property name after
' writing. None of them checks, formats or masks its value. Date fields start at a fixed early
' date instead of Date.MinValue, and strings start empty, so an unset value reads as that default
' and never as Nothing.
Imports System.ComponentModel

Public Class WC_CreditCardPayment
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Identifiers start at 0, and nothing here ties ProfileID or PaymentHeaderID to any other
    ''' record.
    ''' </summary>
    Private mint_CC_PaymentID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_PaymentHeaderID As Integer = 0
    ''' <summary>
    ''' Each date field defaults to the same fixed early date rather than Date.MinValue, so code
    ''' testing for an unset date must compare against that value.
    ''' </summary>
    Private mdte_PaymentDate As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Amount is a Double, so decimal amounts are held in binary floating point: 0.1 plus 0.2 gives
    ''' 0.30000000000000004, so totals may need rounding to cents before they are compared or
    ''' displayed.
    ''' </summary>
    Private mdbl_Amount As Double = 0
    Private mstr_CardType As String = ""
    ''' <summary>
    ''' The card number, PIN and expiry are stored as strings exactly as passed, and no format,
    ''' length or checksum is enforced here.
    ''' </summary>
    Private mstr_CardNum As String = ""
    Private mstr_NameOnCard As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    Private mstr_Country As String = ""
    Private mstr_PIN As String = ""
    Private mstr_PhoneNum As String = ""
    ''' <summary>
    ''' The expiry is free text in whatever form the caller supplies, and nothing parses it into a
    ''' date.
    ''' </summary>
    Private mstr_ValidThrough As String = ""
    Private mstr_Notes As String = ""
    Private mdte_DateCreated As Date = New Date(1900, 1, 1)
    Private mdte_DateChanged As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' These fields are not filled automatically: DateCreated, DateChanged and ChangedBy keep their
    ''' defaults until a caller sets them.
    ''' </summary>
    Private mstr_ChangedBy As String = ""
    ''' <summary>
    ''' TransactionResult and Processed are independent, so setting one leaves the other unchanged.
    ''' </summary>
    Private mstr_TransactionResult As String = ""
    Private mbol_Processed As Boolean = False

#Region " Properties "
    <WC_DataStructure(True)>
    Public Property CC_PaymentID As Integer
        Get
            Return mint_CC_PaymentID
        End Get
        Set(value As Integer)
            mint_CC_PaymentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_PaymentID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PaymentHeaderID As Integer
        Get
            Return mint_PaymentHeaderID
        End Get
        Set(value As Integer)
            mint_PaymentHeaderID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentHeaderID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PaymentDate As Date
        Get
            Return mdte_PaymentDate
        End Get
        Set(value As Date)
            mdte_PaymentDate = value
            ' The event is raised after the write and fires on every set, even when the same date
            ' is assigned again.
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentDate"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(value As Double)
            mdbl_Amount = value
            ' There is no rounding or sign check, so negative or fractional amounts are stored as
            ' given.
            OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardType As String
        Get
            Return mstr_CardType
        End Get
        Set(value As String)
            mstr_CardType = value
            OnPropertyChanged(New PropertyChangedEventArgs("CardType"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardNum As String
        Get
            Return mstr_CardNum
        End Get
        Set(value As String)
            mstr_CardNum = value
            ' The event carries only the property name, not the card number, so handlers must read
            ' CardNum back to see the new value.
            OnPropertyChanged(New PropertyChangedEventArgs("CardNum"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property NameOnCard As String
        Get
            Return mstr_NameOnCard
        End Get
        Set(value As String)
            mstr_NameOnCard = value
            OnPropertyChanged(New PropertyChangedEventArgs("NameOnCard"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address1 As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Address2 As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property City As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Zip As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
            OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ZipExt As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Country As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
            OnPropertyChanged(New PropertyChangedEventArgs("Country"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PIN As String
        Get
            Return mstr_PIN
        End Get
        Set(value As String)
            mstr_PIN = value
            OnPropertyChanged(New PropertyChangedEventArgs("PIN"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PhoneNum As String
        Get
            Return mstr_PhoneNum
        End Get
        Set(value As String)
            mstr_PhoneNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("PhoneNum"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ValidThrough As String
        Get
            Return mstr_ValidThrough
        End Get
        Set(value As String)
            mstr_ValidThrough = value
            OnPropertyChanged(New PropertyChangedEventArgs("ValidThrough"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TransactionResult As String
        Get
            Return mstr_TransactionResult
        End Get
        Set(value As String)
            mstr_TransactionResult = value
            OnPropertyChanged(New PropertyChangedEventArgs("TransactionResult"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Processed As Boolean
        Get
            Return mbol_Processed
        End Get
        Set(value As Boolean)
            mbol_Processed = value
            ' Setting Processed raises its own event only; TransactionResult and the date fields
            ' are not touched.
            OnPropertyChanged(New PropertyChangedEventArgs("Processed"))
        End Set
    End Property

#End Region
End Class
