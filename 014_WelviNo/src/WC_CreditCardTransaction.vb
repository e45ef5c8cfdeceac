' Holds one credit card transaction as a set of properties, most of which keep a private field and
' raise a change notification through the inherited OnPropertyChanged so that bound views refresh.
' Most values, such as amount, result, gateway and refund fields, carry the WC_DataStructure
' attribute with True. AmountRefunded carries it with False, and card number, CVV2, expiry and the
' test flag carry none of it. Read-only properties work out refund state from Amount,
' AmountRefunded and Void, and format the expiry month and year into fixed-width strings. Only the
' AmountRefunded setter announces the derived refund properties.
Imports System.Data.SqlClient
Imports System.ComponentModel
Public Class WC_CreditCardTransaction
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    ''' <summary>
    ''' Set when the object is constructed, so a new instance carries its creation time until
    ''' TranDate is assigned.
    ''' </summary>
    Private mdte_TranDate As Date = DateTime.Now
    Private mstr_CardType As String = ""
    Private mstr_ProcessMethod As String = ""
    ''' <summary>
    ''' Money is held as Double; RefundableAmount and IsRefundable do their arithmetic and
    ''' comparisons on these Double values.
    ''' </summary>
    Private mdbl_Amount As Double = 0.0
    Private mbol_Succeeded As Boolean = False
    Private mstr_Result As String = ""
    Private mstr_CardNumLast4Digits As String = ""
    Private mstr_IPAddress As String = ""
    Private mstr_ProcessedBy As String = ""
    Private mint_CCGatewayID As Integer = 0
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""
    Private mbol_RefundRequired As Boolean = False
    Private mstr_RefundReason As String = ""
    Private mstr_PaymentTransactionID As String = ""
    Private mstr_PurchaseDescr As String = ""
    Private mint_EventSignUpID As Integer = 0
    Private mint_WebInputResponseID As Integer = 0
    Private mbol_ManuallyProcessed As Boolean = False
    Private mint_RefundAttempts As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mbol_Void As Boolean = False
    Private mstr_BelbenixTransactionResponse As String = ""

    Private mstr_SubscriptionKey As String = ""
    Private mstr_CustomerProfileID As String = ""
    Private mstr_CustomerPaymentProfileID As String = ""
    Private mint_ValidThruMonth As Integer = 0
    Private mint_ValidThruYear As Integer = 0
    ''' <summary>
    ''' Full card number and CVV2 sit only in memory here; their properties have no WC_DataStructure
    ''' attribute and raise no change notification.
    ''' </summary>
    Private mstr_CardNum As String = ""
    Private mstr_CVV2 As String = ""

    Private mdbl_AmountRefunded As Double = 0.0
    Private mdbl_AmountToRefund As Double = 0.0
    ''' <summary>
    ''' Unlike the other string fields, this one has no initial value, so RefundResultText returns
    ''' Nothing until it is first set.
    ''' </summary>
    Private mstr_RefundResultText As String

    ''' <summary>
    ''' Each transaction creates its own contact-info object, so CreditCardContactInfo is not
    ''' Nothing unless a caller assigns Nothing.
    ''' </summary>
    Private mobj_CreditCardContactInfo As New WC_CreditCardContactInfo

    Private mbol_TestMode As Boolean = False

#Region "Properties"

    <WC_DataStructure(True)>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            ' The name passed in each notification must match the property name exactly, or
            ' bindings listening for it will not refresh; renaming a property means updating this
            ' string too.
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TranDate As Date
        Get
            Return mdte_TranDate
        End Get
        Set(value As Date)
            mdte_TranDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("TranDate"))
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
    Public Property ProcessMethod As String
        Get
            Return mstr_ProcessMethod
        End Get
        Set(value As String)
            mstr_ProcessMethod = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProcessMethod"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(value As Double)
            mdbl_Amount = value
            OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Succeeded As Boolean
        Get
            Return mbol_Succeeded
        End Get
        Set(value As Boolean)
            mbol_Succeeded = value
            OnPropertyChanged(New PropertyChangedEventArgs("Succeeded"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Result As String
        Get
            Return mstr_Result
        End Get
        Set(value As String)
            mstr_Result = value
            OnPropertyChanged(New PropertyChangedEventArgs("Result"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardNumLast4Digits As String
        Get
            Return mstr_CardNumLast4Digits
        End Get
        Set(value As String)
            mstr_CardNumLast4Digits = value
            OnPropertyChanged(New PropertyChangedEventArgs("CardNumLast4Digits"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property IPAddress As String
        Get
            Return mstr_IPAddress
        End Get
        Set(value As String)
            mstr_IPAddress = value
            OnPropertyChanged(New PropertyChangedEventArgs("IPAddress"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProcessedBy As String
        Get
            Return mstr_ProcessedBy
        End Get
        Set(value As String)
            mstr_ProcessedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProcessedBy"))

        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CCGatewayID As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(value As Integer)
            mint_CCGatewayID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CCGatewayID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TransactionID As String
        Get
            Return mstr_TransactionID
        End Get
        Set(value As String)
            mstr_TransactionID = value
            OnPropertyChanged(New PropertyChangedEventArgs("TransactionID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AuthorizationCode As String
        Get
            Return mstr_AuthorizationCode
        End Get
        Set(value As String)
            mstr_AuthorizationCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuthorizationCode"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RefundRequired As Boolean
        Get
            Return mbol_RefundRequired
        End Get
        Set(value As Boolean)
            mbol_RefundRequired = value
            OnPropertyChanged(New PropertyChangedEventArgs("RefundRequired"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RefundReason As String
        Get
            Return mstr_RefundReason
        End Get
        Set(value As String)
            mstr_RefundReason = value
            OnPropertyChanged(New PropertyChangedEventArgs("RefundReason"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentTransactionID As String
        Get
            Return mstr_PaymentTransactionID
        End Get
        Set(value As String)
            mstr_PaymentTransactionID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentTransactionID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PurchaseDescr As String
        Get
            Return mstr_PurchaseDescr
        End Get
        Set(value As String)
            mstr_PurchaseDescr = value
            OnPropertyChanged(New PropertyChangedEventArgs("PurchaseDescr"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventSignUpID As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(value As Integer)
            mint_EventSignUpID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventSignUpID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property WebInputResponseID As Integer
        Get
            Return mint_WebInputResponseID
        End Get
        Set(value As Integer)
            mint_WebInputResponseID = value
            OnPropertyChanged(New PropertyChangedEventArgs("WebInputResponseID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ManuallyProcessed As Boolean
        Get
            Return mbol_ManuallyProcessed
        End Get
        Set(value As Boolean)
            mbol_ManuallyProcessed = value
            OnPropertyChanged(New PropertyChangedEventArgs("ManuallyProcessed"))
            ' IsNotManuallyProcessed has no field of its own, so this setter also raises its
            ' notification; without it, bound views would keep showing the old negated value.
            OnPropertyChanged(New PropertyChangedEventArgs("IsNotManuallyProcessed"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RefundAttempts As Integer
        Get
            Return mint_RefundAttempts
        End Get
        Set(value As Integer)
            mint_RefundAttempts = value
            OnPropertyChanged(New PropertyChangedEventArgs("RefundAttempts"))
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

    ''' <summary>
    ''' Void also feeds IsRefundable, but this setter raises only the Void notification.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Void As Boolean
        Get
            Return mbol_Void
        End Get
        Set(value As Boolean)
            mbol_Void = value
            OnPropertyChanged(New PropertyChangedEventArgs("Void"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property BelbenixTransactionResponse As String
        Get
            Return mstr_BelbenixTransactionResponse
        End Get
        Set(value As String)
            mstr_BelbenixTransactionResponse = value
            OnPropertyChanged(New PropertyChangedEventArgs("BelbenixTransactionResponse"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SubscriptionKey As String
        Get
            Return mstr_SubscriptionKey
        End Get
        Set(value As String)
            mstr_SubscriptionKey = value
            OnPropertyChanged(New PropertyChangedEventArgs("SubscriptionKey"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CustomerProfileID As String
        Get
            Return mstr_CustomerProfileID
        End Get
        Set(value As String)
            mstr_CustomerProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CustomerProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CustomerPaymentProfileID As String
        Get
            Return mstr_CustomerPaymentProfileID
        End Get
        Set(value As String)
            mstr_CustomerPaymentProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CustomerPaymentProfileID"))
        End Set
    End Property

    ''' <summary>
    ''' Added 9/25/2019, Added to check if some or all has been refunded
    ''' </summary>
    <WC_DataStructure(False)>
    Public Property AmountRefunded As Double
        Get
            Return mdbl_AmountRefunded
        End Get
        Set(value As Double)
            ' Of the properties marked with the attribute, this is the only one marked False.
            mdbl_AmountRefunded = value
            OnPropertyChanged(New PropertyChangedEventArgs("AmountRefunded"))
            ' RefundableAmount, IsRefundable and IsPartialRefund are all computed from
            ' AmountRefunded, so this setter announces each of them to keep dependent displays
            ' current.
            OnPropertyChanged(New PropertyChangedEventArgs("IsRefundable"))
            OnPropertyChanged(New PropertyChangedEventArgs("RefundableAmount"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsPartialRefund"))
        End Set
    End Property

    Public ReadOnly Property CreditCardNumberKey As String
        Get
            ' Builds a key from the transaction ID, e.g. ID 42 gives "ccid_42"; an instance whose
            ' ID was never set yields "ccid_0".
            Return "ccid_" & Me.mint_ID.ToString
        End Get
    End Property

    'Added 8/2/2021, encryption if we're going use a 3rd party storage, just keep this in memory then discard.
    Public Property ValidThruMonth As Integer
        Get
            Return mint_ValidThruMonth
        End Get
        Set(value As Integer)
            ' Expiry month and year are plain values with no notification; the two ValidThrough
            ' formatting properties read these fields directly.
            mint_ValidThruMonth = value
        End Set
    End Property
    Public Property ValidThruYear As Integer
        Get
            Return mint_ValidThruYear
        End Get
        Set(value As Integer)
            mint_ValidThruYear = value
        End Set
    End Property
    Public Property CardNum As String
        Get
            Return mstr_CardNum
        End Get
        Set(value As String)
            ' Setting the card number does not update CardNumLast4Digits; the two are assigned
            ' independently.
            mstr_CardNum = value
        End Set
    End Property

    Public Property CVV2 As String
        Get
            Return mstr_CVV2
        End Get
        Set(value As String)
            mstr_CVV2 = value
        End Set
    End Property
    Public Property CreditCardContactInfo As WC_CreditCardContactInfo
        Get
            Return mobj_CreditCardContactInfo
        End Get
        Set(value As WC_CreditCardContactInfo)
            ' Replaces the whole contact object rather than copying into the existing one, so any
            ' earlier reference a caller holds no longer matches this property.
            mobj_CreditCardContactInfo = value
            OnPropertyChanged(New PropertyChangedEventArgs("CreditCardContactInfo"))

        End Set
    End Property

#End Region 'Properties

    Public ReadOnly Property IsNotManuallyProcessed
        Get
            ' Declared without a type, so it returns an Object that wraps the Boolean result.
            Return Not Me.ManuallyProcessed
        End Get
    End Property

    Public ReadOnly Property RefundableAmount As Double
        Get
            ' Remaining amount that can still be refunded, e.g. Amount 50.00 with AmountRefunded
            ' 20.00 gives 30.00; a full refund gives 0.
            Return Me.Amount - Me.AmountRefunded
        End Get
    End Property

    Public ReadOnly Property IsRefundable As Boolean
        Get
            Dim bol_return = False
            ' Both conditions must hold. With Amount 50 and AmountRefunded 20 it is refundable,
            ' but not once Void is True or the refunded total reaches 50.
            If Me.RefundableAmount > 0.0 And Me.mbol_Void = False Then
                bol_return = True
            End If
            Return bol_return
        End Get
    End Property

    Public ReadOnly Property IsPartialRefund As Boolean
        Get
            ' True for any refunded amount above zero, including a full refund: Amount 50 with
            ' AmountRefunded 50 gives IsPartialRefund True while IsRefundable is False.
            Return Me.AmountRefunded > 0.0
        End Get
    End Property

    Public Property AmountToRefund As Double
        Get
            Return mdbl_AmountToRefund
        End Get
        Set(value As Double)
            ' Stored as given, separate from AmountRefunded; setting it changes none of the
            ' derived refund properties.
            mdbl_AmountToRefund = value
            OnPropertyChanged(New PropertyChangedEventArgs("AmountToRefund"))
        End Set
    End Property

    Public Property RefundResultText As String
        Get
            Return mstr_RefundResultText
        End Get
        Set(value As String)
            mstr_RefundResultText = value
            OnPropertyChanged(New PropertyChangedEventArgs("RefundResultText"))
        End Set
    End Property

    ''' <summary>
    ''' Test mode flag.  Makes other methods process the transaction with different (test) credentials.  useful for testing code when live mode isn't up and running yet (ex.  credit cards saved to database but its not online data yet).
    ''' </summary>
    Public Property TestMode As Boolean
        Get
            Return mbol_TestMode
        End Get
        Set(value As Boolean)
            ' No change notification is raised here, so bindings do not see TestMode change.
            mbol_TestMode = value
        End Set
    End Property

    'Added 9/2/2021, data encrypted in WC code
    Private mobl_CardEncryptedWC As Boolean = False
    ''' <summary>
    ''' Added 9/2/2021.  Card # encrypted in belbenix code 
    ''' </summary>
    Public Property CardEncryptedWC As Boolean
        Get
            Return mobl_CardEncryptedWC
        End Get
        Set(value As Boolean)
            mobl_CardEncryptedWC = value
            ' Uses the string overload of OnPropertyChanged, where the properties above pass a
            ' PropertyChangedEventArgs; both forms carry the property name.
            OnPropertyChanged("CardEncryptedWC")
        End Set
    End Property

    Private mobl_CardEncryptedANSIX9241 As Boolean = False
    ''' <summary>
    ''' Added 9/2/2021.  Card # encrypted by card device following ANSI X9.24-1:2017 guidelines.
    ''' </summary>
    Public Property CardEncryptedANSIX9241 As Boolean
        Get
            Return mobl_CardEncryptedANSIX9241
        End Get
        Set(value As Boolean)
            mobl_CardEncryptedANSIX9241 = value
            OnPropertyChanged("CardEncryptedANSIX9241")
        End Set
    End Property

    'Added 9/2/2021, what's the card number encrypted to
    Private mstr_CardDeviceEncryptedText As String = ""
    ''' <summary>
    ''' Added 9/2/2021.  What's the Cardnumber encrypted (from the card device) to.
    ''' </summary>
    Public Property CardDeviceEncryptedText As String
        Get
            Return mstr_CardDeviceEncryptedText
        End Get
        Set(value As String)
            mstr_CardDeviceEncryptedText = value
            OnPropertyChanged("CardDeviceEncryptedText")
        End Set
    End Property

    'Added 9/2/2021, card device serial number, identifies what card device sent it along.
    Private mstr_CardDeviceSerialNumber As String = ""
    ''' <summary>
    ''' Added 9/2/2021, what serial number did the card device send this card to us (WC Code).
    ''' </summary>
    Public Property CardDeviceSerialNumber As String
        Get
            Return mstr_CardDeviceSerialNumber
        End Get
        Set(value As String)
            mstr_CardDeviceSerialNumber = value
            OnPropertyChanged("CardDeviceSerialNumber")
        End Set
    End Property

    'Added 9/17/2021 valid thru date - month and 2 digit year as string
    Public ReadOnly Property ValidThroughMonthAndYearAs4DigitString As String
        Get
            '2 string variables for month and year (mm/yy)
            Dim str_month As String = Me.mint_ValidThruMonth.ToString
            ' Builds a month-and-two-digit-year string from the stored integers, e.g. month 3 and
            ' year 2027 give "0327".
            Dim str_year As String = Me.mint_ValidThruYear.ToString
            'set month to a minimum of 2 digits
            Select Case str_month.Length
                ' A one-digit month is zero-padded, so 3 becomes "03"; a month of 0 also has one
                ' digit and becomes "00".
                Case 1
                    'pad the month with 1 zero to get to 2 digits
                    str_month = "0" & str_month
                Case 2
                    'do nothing
                    str_month = str_month
                ' A month whose text is longer than two characters becomes "00" instead of being
                ' cut short.
                Case Else
                    'otherwise, just use 00.
                    str_month = "00"
            End Select

            'set the year to a minimum of 2 digits
            Select Case str_year.Length
                Case 2
                    'do nothing
                    str_year = str_year
                ' A four-digit year keeps its last two digits, so 2027 gives "27".
                Case 4
                    'get last 2 digits, anybody besides belbenix getting a expiration year with 4 digits.
                    str_year = Microsoft.VisualBasic.Right(str_year, 2)
                ' Any other year length, including the default 0 or a three-digit value, becomes
                ' "00"; an instance with no expiry set returns "0000".
                Case Else
                    'otherwise, just use 00.
                    str_year = "00"
            End Select
            ' The result has no separator between month and year.
            Return str_month & str_year
        End Get
    End Property

    'Added 11/18/2021 valid thru date - month and 4 digit year as string
    Public ReadOnly Property ValidThroughMonthAndYearAs6DigitString As String
        Get
            '2 string variables for month and year (mm/yyyy)
            Dim str_month As String = Me.mint_ValidThruMonth.ToString
            ' Same month rules as the four-digit version, but the year is widened to four digits,
            ' e.g. month 3 and year 27 give "032027".
            Dim str_year As String = Me.mint_ValidThruYear.ToString
            'set month to a minimum of 2 digits
            Select Case str_month.Length
                Case 1
                    'pad the month with 1 zero to get to 2 digits
                    str_month = "0" & str_month
                Case 2
                    'do nothing
                    str_month = str_month
                Case Else
                    'otherwise, just use 00.
                    str_month = "00"
            End Select

            'set the year to 4 digits
            Select Case str_year.Length
                ' A two-digit year is assumed to fall in the 2000s, so 27 becomes "2027".
                Case 2
                    'prefix with 20 to get to 4 digits
                    str_year = "20" & str_year
                Case 4
                    'do nothing
                    str_year = str_year
                ' A year of any other length, including the default 0, becomes "0000", so an unset
                ' expiry returns "000000".
                Case Else
                    'otherwise, just use 0000.
                    str_year = "0000"
            End Select
            Return str_month & str_year
        End Get
    End Property

    'Added 9/4/2021, Which algorithm, AES or TDES did the card device use to encrypt this data
    ''' <summary>
    ''' what algorithm did the card device use to encrypt
    ''' </summary>
    Public Enum CardDeviceAlgorithmEnum
        'AES Algorithm Advanced Encryption Standard was used by the card device to encrypt the card #
        AES = 0
        'Triple DES Algorithm was used by the card device to encrypt the card #
        TDES = 1
    End Enum

    ''' <summary>
    ''' Defaults to AES, so a transaction keeps that value unless the algorithm is set explicitly.
    ''' </summary>
    Private mstr_CardDeviceAlgorithm As WelviNo.WC_CreditCardTransaction.CardDeviceAlgorithmEnum = CardDeviceAlgorithmEnum.AES
    ''' <summary>
    ''' what algorithm did the card device use to encrypt the card #
    ''' </summary>
    ''' <remarks>default value Aes since Triple DES is being phased out by ansi x9.24-1:2017</remarks>
    Public Property CardDeviceAlgorithm As CardDeviceAlgorithmEnum
        Get
            Return mstr_CardDeviceAlgorithm
        End Get
        Set(value As CardDeviceAlgorithmEnum)
            mstr_CardDeviceAlgorithm = value
            OnPropertyChanged("CardDeviceAlgorithm")
        End Set
    End Property

End Class
