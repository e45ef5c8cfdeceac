' Wraps the PayPointWS web service proxy to charge credit cards and to cancel or refund earlier
' charges. The caller sets ApplicationID and SecurityKey, then calls MakePayment or CancelPayment
' with a WC_CreditCardTransaction. Each method builds a request under a header carrying those
' credentials, sends it through a new EPayWebService proxy and passes the reply to a matching
' result processor. The processors turn the service's return code into a Boolean and write a
' readable message to ProcessingResult. ProcessingResult is overwritten by every processed reply,
' while the confirmation and authorization fields change only when a call succeeds.
Imports System.Net
Imports System.Text
Imports WelviNo
Imports Belbenix_PayPoint.PayPointWS


Public Class WC_PayPoint
    Public Enum CurrencyType
        USD = 0
        CAD = 1
        MXN = 2
    End Enum

    ''' <summary>
    ''' Card brands known to this class. GetCardTypeFromCardNum only ever yields Undefined, VISA,
    ''' MC, AMEX, DISC, DCCB or JCB. GetPayPointCardType maps each value except PINDebit to the
    ''' service member of matching name, and sends PINDebit and Undefined as Unknown. Value 11 is
    ''' not assigned.
    ''' </summary>
    Public Enum CardTypeEnum
        Undefined = 0
        Test = 1
        VISA = 2
        MC = 3
        AMEX = 4
        DISC = 5
        DCCB = 6
        CBLN = 7
        JAL = 8
        JCB = 9
        ENRT = 10
        STAR = 12
        Pulse = 13
        NYCE = 14
        PINDebit = 15
    End Enum

    Public Enum ReturnCode
        Unknown = 0
        Sucess = 1
        Payment_Success = 2
        Cancel_Success = 3
        Processing_Error = 4
        Declined = 5
        Verification_failed = 6
        Communication_Error = 7
        Settled = 8
        Settled_Error = 9
        Network_Error = 10
        Processor_Mismatch = 11
        CreditCards_Disabled = 12
        Unaccepted_Card_Type = 13
        Payment_Exceeds_System_Limit = 14
        Payment_Exceeds_Card_Limit = 15
        Possible_Duplicate_Payment = 16
        Unresolved_Cancellation = 17
        Undefined_Item = 18
        Chargeback = 19
        Chargeback_Reversal = 20
        Settlement_Incomplete = 21
        Partial_Settlement = 22
        Settlement_Pending = 23
        eChecks_Disabled = 24
        Missing_Identification = 25
        Waiting_On_PreNote = 26
        PreNote_Failed = 27
        Stop_Payment_Issued = 28
        Not_Sufficient_Funds = 29
        Final_Non_Sufficient_Funds = 30
        Account_Invalid = 31
        Payment_Pending = 32
        Post_Date_Too_Large = 33
        Refund_Settlement_Pending = 34
        Pre_Auth_Success = 35
        Eligible = 36
        Not_Eligible = 37
        PINLessDebit_Disabled = 38
        PINDebit_Disabled = 39
    End Enum

    Private mstr_ApplicationID As String = ""
    Private mstr_SecurityKey As String = ""
    ''' <summary>
    ''' Outcome text written by both result processors on every reply they handle, failures
    ''' included; it starts with "Success." or "Failure." followed by a blank line.
    ''' </summary>
    Private mstr_ProcessingResult As String = ""
    ''' <summary>
    ''' Set on a successful payment or cancellation; a failed call leaves the value from the last
    ''' success on this instance in place.
    ''' </summary>
    Private mstr_ConfirmationNumber As String = ""
    ''' <summary>
    ''' Set only when a payment succeeds; cancellations never change it.
    ''' </summary>
    Private mstr_AuthorizationCode As String = ""
    Private mint_ProfileID As Integer = 0

    Private mstr_APIServiceURL As String = ""

    Private mstr_FirstName As String = ""
    Private mstr_LastName As String = ""
    Private mstr_Address As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_Country As String = ""
    Private mstr_PhoneNumber As String = ""
    Private mstr_Email As String = ""
    Private mstr_Company As String = ""

    Private mstr_CardNumber As String = ""
    Private mint_CardType As Integer = 0
    Private mint_MonthExpires As Integer = 0
    Private mint_YearExpires As Integer = 0
    Private mstr_SecurityCode As String = ""

    Private mstr_BankName As String = ""
    Private mstr_RoutingNumber As String = ""
    Private mstr_AccountNumber As String = ""
    Private mstr_NameOnAccount As String = ""

    Private mdbl_Amount As Double = 0
    Private mstr_Description As String = ""
    Private mbol_IsTestMode As Boolean = False

    ''' <summary>
    ''' Callers may set this, but each processed reply overwrites it.
    ''' </summary>
    Public Property ProcessingResult As String
        Get
            Return mstr_ProcessingResult
        End Get
        Set(value As String)
            mstr_ProcessingResult = value
        End Set
    End Property

    Public Property ApplicationID() As String
        Get
            Return mstr_ApplicationID
        End Get
        Set(value As String)
            mstr_ApplicationID = value
        End Set
    End Property

    Public Property SecurityKey() As String
        Get
            Return mstr_SecurityKey
        End Get
        Set(value As String)
            mstr_SecurityKey = value
        End Set
    End Property

    Public ReadOnly Property ConfirmationNumber As String
        Get
            Return mstr_ConfirmationNumber
        End Get
    End Property

    Public ReadOnly Property AuthorizationCode As String
        Get
            Return mstr_AuthorizationCode
        End Get
    End Property

    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mstr_FirstName
        End Get
        Set(value As String)
            mstr_FirstName = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstr_LastName
        End Get
        Set(value As String)
            mstr_LastName = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mstr_Address
        End Get
        Set(value As String)
            mstr_Address = value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
        End Set
    End Property

    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            mstr_Zip = value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return mstr_PhoneNumber
        End Get
        Set(value As String)
            mstr_PhoneNumber = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return mstr_Company
        End Get
        Set(value As String)
            mstr_Company = value
        End Set
    End Property

    Public Property CardNumber() As String
        Get
            Return mstr_CardNumber
        End Get
        Set(value As String)
            mstr_CardNumber = value
        End Set
    End Property

    Public Property CardType() As CardTypeEnum
        Get
            Return mint_CardType
        End Get
        Set(value As CardTypeEnum)
            mint_CardType = value
        End Set
    End Property

    Public Property MonthExpires() As Integer
        Get
            Return mint_MonthExpires
        End Get
        Set(value As Integer)
            mint_MonthExpires = value
        End Set
    End Property

    Public Property YearExpires() As Integer
        Get
            Return mint_YearExpires
        End Get
        Set(value As Integer)
            mint_YearExpires = value
        End Set
    End Property

    Public Property SecurityCode() As String
        Get
            Return mstr_SecurityCode
        End Get
        Set(value As String)
            mstr_SecurityCode = value
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(value As Double)
            mdbl_Amount = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
        End Set
    End Property

    Public Property IsTestMode As Boolean
        Get
            Return mbol_IsTestMode
        End Get
        Set(value As Boolean)
            mbol_IsTestMode = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the culture of the calling thread, not just of this object, so later ToString, CStr
    ''' and CDec conversions on that thread follow en-US rules. The change stays in effect after the
    ''' instance is discarded.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Charges the card in CCTrans for CCTrans.Amount and returns True only when the service
    ''' answers Payment_Success. ApplicationID and SecurityKey must already be set, because the
    ''' header is built from them. Billing name and address, card number, CVV2 and expiry all come
    ''' from CCTrans. The card type is worked out from the card number rather than taken from the
    ''' CardType property.
    ''' </summary>
    Public Function MakePayment(ByVal CCTrans As WC_CreditCardTransaction,
                                ByVal ChangedBy As String,
                                ByVal lstRevenueItems As List(Of WC_RevenueItem),
                                Optional TestMode As Boolean = False,
                                Optional EventList As WC_Event = Nothing,
                                Optional InvoiceNum As Integer = 0) As Boolean
        Dim xPaymentRequest As Belbenix_PayPoint.PayPointWS.EPayMakePaymentRequest = New EPayMakePaymentRequest()
        Dim xHeader As Belbenix_PayPoint.PayPointWS.EPayHeader = New EPayHeader()
        Dim xPayMentInfo As Belbenix_PayPoint.PayPointWS.EPayPaymentInfoCC = New EPayPaymentInfoCC()
        Dim xRequester As Belbenix_PayPoint.PayPointWS.EPayWebService = New Belbenix_PayPoint.PayPointWS.EPayWebService()
        Dim xResult As Belbenix_PayPoint.PayPointWS.EPayMakePaymentResult = New EPayMakePaymentResult()

        ' Same header shape as in CancelPayment: the Web channel plus the credentials held by this
        ' instance.
        xHeader.ApplicationID = ApplicationID
        xHeader.PaymentChannel = EPayPaymentChannel.Web
        xHeader.SecurityKey = SecurityKey()
        xPaymentRequest.Header = xHeader

        Dim xAddress As Belbenix_PayPoint.PayPointWS.EPayAddress = New EPayAddress()
        ' Only the first and last names go through accent replacement; street, city and the other
        ' address fields are sent as given.
        xAddress.NameFirst = ReplaceUnsopportedCharacters(CCTrans.CreditCardContactInfo.FirstName)
        xAddress.NameLast = ReplaceUnsopportedCharacters(CCTrans.CreditCardContactInfo.LastName)
        xAddress.Street1 = CCTrans.CreditCardContactInfo.Address1
        xAddress.Street2 = CCTrans.CreditCardContactInfo.Address2
        xAddress.City = CCTrans.CreditCardContactInfo.City
        xAddress.State = CCTrans.CreditCardContactInfo.State
        xAddress.Zip = CCTrans.CreditCardContactInfo.Zip
        xAddress.Country = CCTrans.CreditCardContactInfo.Country
        xPayMentInfo.BillingAddress = xAddress

        xPayMentInfo.CardNumber = CCTrans.CardNum
        ' Marks the charge as card-not-present, in line with the Web payment channel set in the
        ' header.
        xPayMentInfo.CardStatusFlag = Belbenix_PayPoint.PayPointWS.EPayCreditCardStatusFlag.Not_Present
        ' For example, a number starting 41 gives VISA, which is sent as the service's VISA; a
        ' prefix the rules do not recognise is sent as Unknown. CardNum must start with at least
        ' two digits or the lookup throws.
        xPayMentInfo.CardType = GetPayPointCardType(GetCardTypeFromCardNum(CCTrans.CardNum))
        xPayMentInfo.CVV2 = CCTrans.CVV2
        ' Month 3 becomes "03".
        xPayMentInfo.ExpirationMonth = CCTrans.ValidThruMonth.ToString("00")
        ' Keeps the last two characters of the year, so 2027 becomes "27". The year must print
        ' with at least two digits, or Substring gets a negative start and throws.
        xPayMentInfo.ExpirationYear = CCTrans.ValidThruYear.ToString().Substring(CCTrans.ValidThruYear.ToString().Length - 2, 2)
        ' InvoiceNum defaults to 0, in which case the purchase ID sent is "0".
        xPayMentInfo.PurchaseID = CStr(InvoiceNum)
        Dim xPayMentInfo2 As Belbenix_PayPoint.PayPointWS.EPayPaymentInfo = New EPayPaymentInfo()
        xPayMentInfo2.PaymentMedium = EPayPaymentMedium.CreditCard
        xPayMentInfo2.PaymentInfoCC = xPayMentInfo
        xPaymentRequest.PaymentInfo = xPayMentInfo2
        ' CDec converts the Double amount to the Decimal the request field takes; for example,
        ' 12.5 stays 12.5.
        xPaymentRequest.PaymentAmount = CDec(CCTrans.Amount)
        Try
            ' The False argument leaves the byte order mark out of the UTF-8 request body.
            xRequester.RequestEncoding = New System.Text.UTF8Encoding(False)
            xResult = xRequester.MakePayment(xPaymentRequest)
        Catch ex As Exception
            ' Any transport or service exception reaches the caller, so no result is processed and
            ' ProcessingResult keeps its earlier text.
            Throw ex
        End Try
        Return ProcessPayPointMakePaymentResult(xResult)
    End Function
    ''' <summary>
    ''' Cancels or refunds RefundAmount against an earlier charge, sending CCTrans.TransactionID as
    ''' the service's confirmation number. Returns True only on Cancel_Success. Expiry month and
    ''' year are formatted as in MakePayment and follow the same two-digit year rule. With no Try
    ''' block here, service exceptions go straight to the caller.
    ''' </summary>
    Public Function CancelPayment(ByVal CCTrans As WC_CreditCardTransaction,
                                  ByVal RefundAmount As Double,
                                  Optional bolTestMode As Boolean = False) As Boolean
        Dim xPaymentRequest As Belbenix_PayPoint.PayPointWS.EPayCancelPaymentRequest = New EPayCancelPaymentRequest()
        Dim xHeader As Belbenix_PayPoint.PayPointWS.EPayHeader = New EPayHeader()
        Dim xRequester As Belbenix_PayPoint.PayPointWS.EPayWebService = New Belbenix_PayPoint.PayPointWS.EPayWebService()
        Dim xResult As Belbenix_PayPoint.PayPointWS.EPayCancelPaymentResult = New EPayCancelPaymentResult()

        xHeader.ApplicationID = ApplicationID
        xHeader.PaymentChannel = EPayPaymentChannel.Web
        xHeader.SecurityKey = SecurityKey()
        xPaymentRequest.Header = xHeader
        xPaymentRequest.ConfirmationNumber = CCTrans.TransactionID
        ' RefundAmount is converted from Double to Decimal and passed on without being compared to
        ' the original charge.
        xPaymentRequest.RefundAmount = CDec(RefundAmount)
        xPaymentRequest.ExpirationMonth = CCTrans.ValidThruMonth.ToString("00")
        xPaymentRequest.ExpirationYear = CCTrans.ValidThruYear.ToString().Substring(CCTrans.ValidThruYear.ToString().Length - 2, 2)

        xRequester.RequestEncoding = New System.Text.UTF8Encoding(False)
        xResult = xRequester.CancelPayment(xPaymentRequest)
        Return ProcessPayPointCancelPaymentResult(xResult)
    End Function
    ''' <summary>
    ''' Swaps twelve accented letters for plain ASCII ones; for example, "Peña Ávila" becomes "Pena
    ''' Avila". Each pair is applied in turn with String.Replace. No replacement letter appears as a
    ''' source in the table, so the order of the pairs does not change the result. Characters
    ''' outside the table pass through unchanged, and a Nothing value throws NullReferenceException
    ''' on the first Replace.
    ''' </summary>
    Public Shared Function ReplaceUnsopportedCharacters(ByVal value As String) As String
        Dim lstNotUSASCII As List(Of List(Of String)) = New List(Of List(Of String))
        lstNotUSASCII.Add(New List(Of String) From {"Á", "A"})
        lstNotUSASCII.Add(New List(Of String) From {"É", "E"})
        lstNotUSASCII.Add(New List(Of String) From {"Í", "I"})
        lstNotUSASCII.Add(New List(Of String) From {"Ó", "O"})
        lstNotUSASCII.Add(New List(Of String) From {"Ü", "U"})
        lstNotUSASCII.Add(New List(Of String) From {"Ñ", "N"})
        lstNotUSASCII.Add(New List(Of String) From {"á", "a"})
        lstNotUSASCII.Add(New List(Of String) From {"é", "e"})
        lstNotUSASCII.Add(New List(Of String) From {"í", "i"})
        lstNotUSASCII.Add(New List(Of String) From {"ó", "o"})
        lstNotUSASCII.Add(New List(Of String) From {"ü", "u"})
        lstNotUSASCII.Add(New List(Of String) From {"ñ", "n"})

        Dim strValue As String = value
        For Each lst As List(Of String) In lstNotUSASCII
            Dim strReplace As String = lst(0)
            Dim strReplaceWith As String = lst(1)
            strValue = strValue.Replace(strReplace, strReplaceWith)
        Next
        Return strValue
    End Function
    ''' <summary>
    ''' Classifies a card by its leading digits. The first two digits pick the brand: 40–49 VISA,
    ''' 51–55 MC, 34 or 37 AMEX, 30, 36 or 38 DCCB, and 35 JCB. Prefixes 60, 62 and 65 need the
    ''' first four digits, where 6011, 6221–6229 or 6500–6599 give DISC. Any other prefix gives
    ''' Undefined. CardNum must start with at least two digits, or four for the 60/62/65 case, or
    ''' Substring or CInt throws.
    ''' </summary>
    Public Shared Function GetCardTypeFromCardNum(ByVal CardNum As String) As CardTypeEnum
        Dim CardType As CardTypeEnum
        ' CC3 holds the first two digits as a number; a card starting 6011 gives 60.
        Dim CC3 As Integer = CInt(CardNum.Substring(0, 2))

        If CC3 >= 40 AndAlso CC3 <= 49 Then
            'begins with a number between 40 and 49 -- first digit 4 - VISA
            CardType = CardTypeEnum.VISA
        ElseIf CC3 >= 51 AndAlso CC3 <= 55 Then
            'begins with a number between 51 and 55 -- MasterCard
            CardType = CardTypeEnum.MC
        ElseIf CC3 = 34 OrElse CC3 = 37 Then
            'begins with 34 or 37 -- American Express
            CardType = CardTypeEnum.AMEX
        ElseIf CC3 = 60 OrElse CC3 = 62 OrElse CC3 = 65 Then
            'begins with 60, 62, or 65
            'check for Discover
            Dim CC4 As Integer = CInt(CardNum.Substring(0, 4))
            ' A number starting 6011 gives CC4 = 6011 and so DISC. One starting 6200 matches none
            ' of the ranges, so CardType keeps its default of 0, which is Undefined.
            If CC4 = 6011 Or (CC4 >= 6500 And CC4 <= 6599) Or (CC4 >= 6221 And CC4 <= 6229) Then
                CardType = CardTypeEnum.DISC
            End If
        ElseIf CC3 = 30 OrElse CC3 = 36 OrElse CC3 = 38 Then
            'begins with 30, 36, or 38
            'check for Diners Club Carte Blanche
            CardType = CardTypeEnum.DCCB
        ElseIf CC3 = 35 Then
            'begins with 35
            'check for JCB
            CardType = CardTypeEnum.JCB
        Else
            CardType = CardTypeEnum.Undefined
        End If
        Return CardType
    End Function
    ''' <summary>
    ''' Translates this class's card type into the web service's card type enum by matching name.
    ''' PINDebit has no case of its own and, like Undefined, is sent as Unknown.
    ''' </summary>
    Private Function GetPayPointCardType(ByVal CardType As CardTypeEnum) As Belbenix_PayPoint.PayPointWS.EPayCardType
        Dim xCardType As Belbenix_PayPoint.PayPointWS.EPayCardType
        Select Case CardType
            Case CardTypeEnum.Test
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.TEST
            Case CardTypeEnum.VISA
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.VISA
            Case CardTypeEnum.MC
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.MC
            Case CardTypeEnum.AMEX
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.AMEX
            Case CardTypeEnum.DISC
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.DISC
            Case CardTypeEnum.DCCB
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.DCCB
            Case CardTypeEnum.CBLN
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.CBLN
            Case CardTypeEnum.JAL
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.JAL
            Case CardTypeEnum.JCB
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.JCB
            Case CardTypeEnum.ENRT
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.ENRT
            Case CardTypeEnum.STAR
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.STAR
            Case CardTypeEnum.Pulse
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.Pulse
            Case CardTypeEnum.NYCE
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.NYCE
            Case CardTypeEnum.Undefined
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.Unknown
            Case Else
                xCardType = Belbenix_PayPoint.PayPointWS.EPayCardType.Unknown
        End Select
        Return xCardType
    End Function
    ''' <summary>
    ''' Turns a payment reply into a Boolean and stores its message. A return code of 0 gets a fixed
    ''' message, and Payment_Success stores the confirmation and authorization codes. Every other
    ''' code is reported with ReturnCode.ToString and the service's ResultMessage.
    ''' </summary>
    Private Function ProcessPayPointMakePaymentResult(ByVal Result As Belbenix_PayPoint.PayPointWS.EPayMakePaymentResult) As Boolean
        Dim bolSuccess As Boolean = False

        Select Case Result.ReturnCode
            ' Matched against the literal 0 and reported as an Unknown response; no codes are
            ' stored.
            Case 0  ' "Unknown"
                mstr_ProcessingResult = "Failure." & vbCrLf & vbCrLf &
                    "PayPoint returned an ""Unknown"" response to the attempt to process the card.  Please contact First Data for more information."
            Case EPayResultCode.Payment_Success
                bolSuccess = True
                mstr_ConfirmationNumber = Result.ConfirmationNumber
                mstr_AuthorizationCode = Result.AuthorizationCode
                mstr_ProcessingResult = "Success." & vbCrLf & vbCrLf &
                  "PayPoint Response:  Payment_Success." & vbCrLf &
                    "Authorization Code: " & mstr_AuthorizationCode & vbCrLf &
                    "Confirmation Number: " & mstr_ConfirmationNumber
            ' Every other code lands here and leaves the stored confirmation and authorization
            ' codes untouched.
            Case Else
                mstr_ProcessingResult = "Failure." & vbCrLf & vbCrLf &
                    "PayPoint Response: " & Result.ReturnCode.ToString & vbCrLf & vbCrLf & Result.ResultMessage
        End Select
        Return bolSuccess
    End Function
    ''' <summary>
    ''' Same three-way split as the payment processor, keyed on Cancel_Success. On success only the
    ''' confirmation number is replaced, so AuthorizationCode still holds the one from the last
    ''' successful payment.
    ''' </summary>
    Private Function ProcessPayPointCancelPaymentResult(ByVal Result As Belbenix_PayPoint.PayPointWS.EPayCancelPaymentResult) As Boolean
        Dim bolSuccess As Boolean = False

        Select Case Result.ReturnCode
            Case 0  ' "Unknown"
                mstr_ProcessingResult = "Failure." & vbCrLf & vbCrLf &
                   "PayPoint returned an ""Unknown"" response to the attempt to process the card.  Please contact First Data for more information."
            Case EPayResultCode.Cancel_Success
                bolSuccess = True
                mstr_ConfirmationNumber = Result.ConfirmationNumber
                mstr_ProcessingResult = "Success." & vbCrLf & vbCrLf &
                   "PayPoint Response:  Canecl_Success." & vbCrLf &
                     "Confirmation Number: " & mstr_ConfirmationNumber
            ' The failure text puts ReturnCode.ToString and the service's ResultMessage on either
            ' side of a blank line.
            Case Else
                mstr_ProcessingResult = "Failure." & vbCrLf & vbCrLf &
                   "PayPoint Response: " & Result.ReturnCode.ToString & vbCrLf & vbCrLf & Result.ResultMessage
        End Select
        Return bolSuccess
    End Function
 
End Class
